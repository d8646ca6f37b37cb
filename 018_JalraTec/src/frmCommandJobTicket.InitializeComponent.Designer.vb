Partial Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    'The designer's InitializeComponent, written from the fields in frmCommandJobTicket.designer.vb
    'and frmCommandJobTicket.LabelFields.vb; the layout is that of the same dialog in 016_oblaLio, with the ticket source, ticket ID,
    'feedback and the Send File page of this version added.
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
        Me.txtJobTicket = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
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
        Me.optFILE = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.optDATABASE = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.KryptonLabel39 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.lblTicketID = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picTicketID = New System.Windows.Forms.PictureBox()
        Me.txtTicketID = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.chkCloseTicket = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lblFeedback = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picFeedback = New System.Windows.Forms.PictureBox()
        Me.txtFeedback = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.pageSendFile = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonLabel40 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picWEBfile = New System.Windows.Forms.PictureBox()
        Me.txtWEBfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseWEBfile = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KryptonLabel41 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picWEBfileDescription = New System.Windows.Forms.PictureBox()
        Me.txtWEBfileDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.KryptonLabel42 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.picWEBroot = New System.Windows.Forms.PictureBox()
        Me.txtWEBroot = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.cmdBrowseWEBroot = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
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
        CType(Me.pageSendFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pageSendFile.SuspendLayout()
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
        Me.KryptonPanel.Size = New System.Drawing.Size(414, 433)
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
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtJobTicket)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picJobticket)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optFILE)
        Me.KryptonGroup1.Panel.Controls.Add(Me.optDATABASE)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel39)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblTicketID)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picTicketID)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtTicketID)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkCloseTicket)
        Me.KryptonGroup1.Panel.Controls.Add(Me.lblFeedback)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picFeedback)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtFeedback)
        Me.KryptonGroup1.Size = New System.Drawing.Size(404, 381)
        Me.KryptonGroup1.TabIndex = 1
        '
        'navMain
        '
        Me.navMain.AllowPageReorder = False
        Me.navMain.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navMain.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navMain.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navMain.Location = New System.Drawing.Point(3, 155)
        Me.navMain.Name = "navMain"
        Me.navMain.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageRead, Me.pageWrite, Me.pageAdd, Me.pageRemove, Me.pageInteractive, Me.pageSendFile})
        Me.navMain.SelectedIndex = 0
        Me.navMain.Size = New System.Drawing.Size(390, 219)
        Me.navMain.TabIndex = 106
        '
        'pageRead
        '
        Me.pageRead.Controls.Add(Me.navRead)
        Me.pageRead.ImageSmall = CType(resources.GetObject("pageRead.ImageSmall"), System.Drawing.Image)
        Me.pageRead.Name = "pageRead"
        Me.pageRead.Size = New System.Drawing.Size(388, 192)
        Me.pageRead.Text = "Read"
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
        Me.navRead.SelectedIndex = 0
        Me.navRead.Size = New System.Drawing.Size(388, 192)
        Me.navRead.TabIndex = 1
        '
        'pageReadVar1
        '
        Me.pageReadVar1.Controls.Add(Me.cmdClearReadVar1)
        Me.pageReadVar1.Controls.Add(Me.picReadVar1)
        Me.pageReadVar1.Controls.Add(Me.KryptonLabel2)
        Me.pageReadVar1.Controls.Add(Me.cmbReadTicketVar1)
        Me.pageReadVar1.Controls.Add(Me.KryptonLabel3)
        Me.pageReadVar1.Controls.Add(Me.cmbReadVar1)
        Me.pageReadVar1.ImageSmall = CType(resources.GetObject("pageReadVar1.ImageSmall"), System.Drawing.Image)
        Me.pageReadVar1.Name = "pageReadVar1"
        Me.pageReadVar1.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar1.Text = "Var1"
        '
        'cmdClearReadVar1
        '
        Me.cmdClearReadVar1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar1.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar1.Name = "cmdClearReadVar1"
        Me.cmdClearReadVar1.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar1.TabIndex = 125
        Me.cmdClearReadVar1.Text = "Clear"
        Me.cmdClearReadVar1.Values.Image = CType(resources.GetObject("cmdClearReadVar1.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar1.Values.Text = "Clear"
        '
        'picReadVar1
        '
        Me.picReadVar1.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar1.Image = My.Resources.pin_blue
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
        Me.KryptonLabel2.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel2.TabIndex = 122
        Me.KryptonLabel2.Text = "Variable Name :"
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
        Me.cmbReadTicketVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadTicketVar1.TabIndex = 121
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel3.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel3.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel3.TabIndex = 120
        Me.KryptonLabel3.Text = "Jobticket Variable Name :"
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
        Me.cmbReadVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar1.TabIndex = 123
        '
        'pageReadVar2
        '
        Me.pageReadVar2.Controls.Add(Me.cmdClearReadVar2)
        Me.pageReadVar2.Controls.Add(Me.picReadVar2)
        Me.pageReadVar2.Controls.Add(Me.KryptonLabel4)
        Me.pageReadVar2.Controls.Add(Me.cmbReadJobticketVar2)
        Me.pageReadVar2.Controls.Add(Me.KryptonLabel5)
        Me.pageReadVar2.Controls.Add(Me.cmbReadVar2)
        Me.pageReadVar2.ImageSmall = CType(resources.GetObject("pageReadVar2.ImageSmall"), System.Drawing.Image)
        Me.pageReadVar2.Name = "pageReadVar2"
        Me.pageReadVar2.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar2.Text = "Var2"
        '
        'cmdClearReadVar2
        '
        Me.cmdClearReadVar2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar2.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar2.Name = "cmdClearReadVar2"
        Me.cmdClearReadVar2.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar2.TabIndex = 131
        Me.cmdClearReadVar2.Text = "Clear"
        Me.cmdClearReadVar2.Values.Image = CType(resources.GetObject("cmdClearReadVar2.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar2.Values.Text = "Clear"
        '
        'picReadVar2
        '
        Me.picReadVar2.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar2.Image = My.Resources.pin_blue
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
        Me.KryptonLabel4.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel4.TabIndex = 128
        Me.KryptonLabel4.Text = "Variable Name :"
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
        Me.cmbReadJobticketVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar2.TabIndex = 127
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel5.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel5.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel5.TabIndex = 126
        Me.KryptonLabel5.Text = "Jobticket Variable Name :"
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
        Me.cmbReadVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar2.TabIndex = 129
        '
        'pageReadVar3
        '
        Me.pageReadVar3.Controls.Add(Me.cmdClearReadVar3)
        '
        'cmdImportJobticket
        '
        Me.cmdImportJobticket.AutoSize = True
        Me.cmdImportJobticket.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdImportJobticket.Location = New System.Drawing.Point(373, 29)
        Me.cmdImportJobticket.Name = "cmdImportJobticket"
        Me.cmdImportJobticket.Size = New System.Drawing.Size(25, 24)
        Me.cmdImportJobticket.TabIndex = 106
        Me.cmdImportJobticket.Values.Image = My.Resources.open2_xp
        Me.cmdImportJobticket.Values.Text = ""
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "Jobticket (*.txt)|*.txt|All files (*.*)|*.*"
        '
        'pageReadVar3
        '
        Me.pageReadVar3.Controls.Add(Me.picReadVar3)
        Me.pageReadVar3.Controls.Add(Me.KryptonLabel6)
        Me.pageReadVar3.Controls.Add(Me.cmbReadJobticketVar3)
        Me.pageReadVar3.Controls.Add(Me.KryptonLabel7)
        Me.pageReadVar3.Controls.Add(Me.cmbReadVar3)
        Me.pageReadVar3.ImageSmall = CType(resources.GetObject("pageReadVar3.ImageSmall"), System.Drawing.Image)
        Me.pageReadVar3.Name = "pageReadVar3"
        Me.pageReadVar3.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar3.Text = "Var3"
        '
        'cmdClearReadVar3
        '
        Me.cmdClearReadVar3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar3.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar3.Name = "cmdClearReadVar3"
        Me.cmdClearReadVar3.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar3.TabIndex = 137
        Me.cmdClearReadVar3.Text = "Clear"
        Me.cmdClearReadVar3.Values.Image = CType(resources.GetObject("cmdClearReadVar3.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar3.Values.Text = "Clear"
        '
        'picReadVar3
        '
        Me.picReadVar3.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar3.Image = My.Resources.pin_blue
        Me.picReadVar3.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar3.Name = "picReadVar3"
        Me.picReadVar3.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar3.TabIndex = 136
        Me.picReadVar3.TabStop = False
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel6.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel6.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel6.TabIndex = 134
        Me.KryptonLabel6.Text = "Variable Name :"
        Me.KryptonLabel6.Values.Text = "Variable Name :"
        '
        'cmbReadJobticketVar3
        '
        Me.cmbReadJobticketVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadJobticketVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadJobticketVar3.DropDownWidth = 299
        Me.cmbReadJobticketVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadJobticketVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadJobticketVar3.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadJobticketVar3.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadJobticketVar3.Name = "cmbReadJobticketVar3"
        Me.cmbReadJobticketVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar3.TabIndex = 133
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel7.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel7.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel7.TabIndex = 132
        Me.KryptonLabel7.Text = "Jobticket Variable Name :"
        Me.KryptonLabel7.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar3
        '
        Me.cmbReadVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar3.DropDownWidth = 299
        Me.cmbReadVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar3.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar3.Name = "cmbReadVar3"
        Me.cmbReadVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar3.TabIndex = 135
        '
        'pageReadVar4
        '
        Me.pageReadVar4.Controls.Add(Me.cmdClearReadVar4)
        Me.pageReadVar4.Controls.Add(Me.picReadVar4)
        Me.pageReadVar4.Controls.Add(Me.KryptonLabel8)
        Me.pageReadVar4.Controls.Add(Me.cmbReadJobticketVar4)
        Me.pageReadVar4.Controls.Add(Me.KryptonLabel9)
        Me.pageReadVar4.Controls.Add(Me.cmbReadVar4)
        Me.pageReadVar4.ImageSmall = CType(resources.GetObject("pageReadVar4.ImageSmall"), System.Drawing.Image)
        Me.pageReadVar4.Name = "pageReadVar4"
        Me.pageReadVar4.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar4.Text = "Var4"
        '
        'cmdClearReadVar4
        '
        Me.cmdClearReadVar4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar4.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar4.Name = "cmdClearReadVar4"
        Me.cmdClearReadVar4.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar4.TabIndex = 143
        Me.cmdClearReadVar4.Text = "Clear"
        Me.cmdClearReadVar4.Values.Image = CType(resources.GetObject("cmdClearReadVar4.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar4.Values.Text = "Clear"
        '
        'picReadVar4
        '
        Me.picReadVar4.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar4.Image = My.Resources.pin_blue
        Me.picReadVar4.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar4.Name = "picReadVar4"
        Me.picReadVar4.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar4.TabIndex = 142
        Me.picReadVar4.TabStop = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel8.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel8.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel8.TabIndex = 140
        Me.KryptonLabel8.Text = "Variable Name :"
        Me.KryptonLabel8.Values.Text = "Variable Name :"
        '
        'cmbReadJobticketVar4
        '
        Me.cmbReadJobticketVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadJobticketVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadJobticketVar4.DropDownWidth = 299
        Me.cmbReadJobticketVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadJobticketVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadJobticketVar4.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadJobticketVar4.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadJobticketVar4.Name = "cmbReadJobticketVar4"
        Me.cmbReadJobticketVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar4.TabIndex = 139
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel9.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel9.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel9.TabIndex = 138
        Me.KryptonLabel9.Text = "Jobticket Variable Name :"
        Me.KryptonLabel9.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar4
        '
        Me.cmbReadVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar4.DropDownWidth = 299
        Me.cmbReadVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar4.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar4.Name = "cmbReadVar4"
        Me.cmbReadVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar4.TabIndex = 141
        '
        'pageReadVar5
        '
        Me.pageReadVar5.Controls.Add(Me.cmdClearReadVar5)
        Me.pageReadVar5.Controls.Add(Me.picReadVar5)
        Me.pageReadVar5.Controls.Add(Me.KryptonLabel10)
        Me.pageReadVar5.Controls.Add(Me.cmbReadJobticketVar5)
        Me.pageReadVar5.Controls.Add(Me.KryptonLabel11)
        Me.pageReadVar5.Controls.Add(Me.cmbReadVar5)
        Me.pageReadVar5.ImageSmall = CType(resources.GetObject("pageReadVar5.ImageSmall"), System.Drawing.Image)
        Me.pageReadVar5.Name = "pageReadVar5"
        Me.pageReadVar5.Size = New System.Drawing.Size(386, 165)
        Me.pageReadVar5.Text = "Var5"
        '
        'cmdClearReadVar5
        '
        Me.cmdClearReadVar5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdClearReadVar5.Location = New System.Drawing.Point(302, 126)
        Me.cmdClearReadVar5.Name = "cmdClearReadVar5"
        Me.cmdClearReadVar5.Size = New System.Drawing.Size(65, 25)
        Me.cmdClearReadVar5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdClearReadVar5.TabIndex = 149
        Me.cmdClearReadVar5.Text = "Clear"
        Me.cmdClearReadVar5.Values.Image = CType(resources.GetObject("cmdClearReadVar5.Values.Image"), System.Drawing.Image)
        Me.cmdClearReadVar5.Values.Text = "Clear"
        '
        'picReadVar5
        '
        Me.picReadVar5.BackColor = System.Drawing.Color.Transparent
        Me.picReadVar5.Image = My.Resources.pin_blue
        Me.picReadVar5.Location = New System.Drawing.Point(10, 35)
        Me.picReadVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picReadVar5.Name = "picReadVar5"
        Me.picReadVar5.Size = New System.Drawing.Size(16, 16)
        Me.picReadVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picReadVar5.TabIndex = 148
        Me.picReadVar5.TabStop = False
        '
        'KryptonLabel10
        '
        Me.KryptonLabel10.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel10.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel10.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel10.Name = "KryptonLabel10"
        Me.KryptonLabel10.Size = New System.Drawing.Size(97, 20)
        Me.KryptonLabel10.TabIndex = 146
        Me.KryptonLabel10.Text = "Variable Name :"
        Me.KryptonLabel10.Values.Text = "Variable Name :"
        '
        'cmbReadJobticketVar5
        '
        Me.cmbReadJobticketVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadJobticketVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadJobticketVar5.DropDownWidth = 299
        Me.cmbReadJobticketVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadJobticketVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadJobticketVar5.Location = New System.Drawing.Point(32, 32)
        Me.cmbReadJobticketVar5.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbReadJobticketVar5.Name = "cmbReadJobticketVar5"
        Me.cmbReadJobticketVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadJobticketVar5.TabIndex = 145
        '
        'KryptonLabel11
        '
        Me.KryptonLabel11.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel11.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel11.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel11.Name = "KryptonLabel11"
        Me.KryptonLabel11.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel11.TabIndex = 144
        Me.KryptonLabel11.Text = "Jobticket Variable Name :"
        Me.KryptonLabel11.Values.Text = "Jobticket Variable Name :"
        '
        'cmbReadVar5
        '
        Me.cmbReadVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbReadVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbReadVar5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbReadVar5.DropDownWidth = 299
        Me.cmbReadVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbReadVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbReadVar5.Location = New System.Drawing.Point(32, 88)
        Me.cmbReadVar5.Name = "cmbReadVar5"
        Me.cmbReadVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbReadVar5.TabIndex = 147
        '
        'pageWrite
        '
        Me.pageWrite.Controls.Add(Me.navWrite)
        Me.pageWrite.ImageSmall = CType(resources.GetObject("pageWrite.ImageSmall"), System.Drawing.Image)
        Me.pageWrite.Name = "pageWrite"
        Me.pageWrite.Size = New System.Drawing.Size(388, 192)
        Me.pageWrite.Text = "Write"
        '
        'navWrite
        '
        Me.navWrite.AllowPageReorder = False
        Me.navWrite.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navWrite.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.CloseButton.ExtraText = ""
        Me.navWrite.Button.CloseButton.Image = Nothing
        Me.navWrite.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.CloseButton.Text = ""
        Me.navWrite.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navWrite.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navWrite.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.ContextButton.ExtraText = ""
        Me.navWrite.Button.ContextButton.Image = Nothing
        Me.navWrite.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.ContextButton.Text = ""
        Me.navWrite.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.NextButton.ExtraText = ""
        Me.navWrite.Button.NextButton.Image = Nothing
        Me.navWrite.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.NextButton.Text = ""
        Me.navWrite.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navWrite.Button.PreviousButton.ExtraText = ""
        Me.navWrite.Button.PreviousButton.Image = Nothing
        Me.navWrite.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navWrite.Button.PreviousButton.Text = ""
        Me.navWrite.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navWrite.Header.HeaderValuesPrimary.Description = ""
        Me.navWrite.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navWrite.Header.HeaderValuesPrimary.Image = Nothing
        Me.navWrite.Header.HeaderValuesSecondary.Description = ""
        Me.navWrite.Header.HeaderValuesSecondary.Heading = " "
        Me.navWrite.Header.HeaderValuesSecondary.Image = Nothing
        Me.navWrite.Location = New System.Drawing.Point(0, 0)
        Me.navWrite.Name = "navWrite"
        Me.navWrite.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageWrite1, Me.pageWrite2, Me.pageWrite3, Me.pageWrite4, Me.pageWrite5})
        Me.navWrite.SelectedIndex = 0
        Me.navWrite.Size = New System.Drawing.Size(388, 192)
        Me.navWrite.TabIndex = 1
        Me.navWrite.Text = "KryptonNavigator1"
        '
        'pageWrite1
        '
        Me.pageWrite1.Controls.Add(Me.txtWriteValue1)
        Me.pageWrite1.Controls.Add(Me.picWriteValue1)
        Me.pageWrite1.Controls.Add(Me.cmdWriteClear1)
        Me.pageWrite1.Controls.Add(Me.picWriteVar1)
        Me.pageWrite1.Controls.Add(Me.KryptonLabel12)
        Me.pageWrite1.Controls.Add(Me.cmbWriteJobticketVar1)
        Me.pageWrite1.Controls.Add(Me.KryptonLabel13)
        Me.pageWrite1.ImageSmall = CType(resources.GetObject("pageWrite1.ImageSmall"), System.Drawing.Image)
        Me.pageWrite1.Name = "pageWrite1"
        Me.pageWrite1.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite1.Text = "Var1"
        '
        'txtWriteValue1
        '
        Me.txtWriteValue1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue1.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue1.Name = "txtWriteValue1"
        Me.txtWriteValue1.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue1.TabIndex = 133
        '
        'picWriteValue1
        '
        Me.picWriteValue1.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue1.Image = My.Resources.pin_blue
        Me.picWriteValue1.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue1.Name = "picWriteValue1"
        Me.picWriteValue1.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue1.TabIndex = 132
        Me.picWriteValue1.TabStop = False
        '
        'cmdWriteClear1
        '
        Me.cmdWriteClear1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear1.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear1.Name = "cmdWriteClear1"
        Me.cmdWriteClear1.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear1.TabIndex = 131
        Me.cmdWriteClear1.Text = "Clear"
        Me.cmdWriteClear1.Values.Image = CType(resources.GetObject("cmdWriteClear1.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear1.Values.Text = "Clear"
        '
        'picWriteVar1
        '
        Me.picWriteVar1.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar1.Image = My.Resources.pin_blue
        Me.picWriteVar1.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar1.Name = "picWriteVar1"
        Me.picWriteVar1.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar1.TabIndex = 130
        Me.picWriteVar1.TabStop = False
        '
        'KryptonLabel12
        '
        Me.KryptonLabel12.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel12.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel12.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel12.Name = "KryptonLabel12"
        Me.KryptonLabel12.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel12.TabIndex = 128
        Me.KryptonLabel12.Text = "New Value :"
        Me.KryptonLabel12.Values.Text = "New Value :"
        '
        'cmbWriteJobticketVar1
        '
        Me.cmbWriteJobticketVar1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWriteJobticketVar1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar1.DropDownWidth = 299
        Me.cmbWriteJobticketVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWriteJobticketVar1.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar1.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar1.Name = "cmbWriteJobticketVar1"
        Me.cmbWriteJobticketVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar1.TabIndex = 127
        '
        'KryptonLabel13
        '
        Me.KryptonLabel13.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel13.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel13.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel13.Name = "KryptonLabel13"
        Me.KryptonLabel13.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel13.TabIndex = 126
        Me.KryptonLabel13.Text = "Jobticket Variable Name :"
        Me.KryptonLabel13.Values.Text = "Jobticket Variable Name :"
        '
        'pageWrite2
        '
        Me.pageWrite2.Controls.Add(Me.txtWriteValue2)
        Me.pageWrite2.Controls.Add(Me.picWriteValue2)
        Me.pageWrite2.Controls.Add(Me.cmdWriteClear2)
        Me.pageWrite2.Controls.Add(Me.picWriteVar2)
        Me.pageWrite2.Controls.Add(Me.KryptonLabel14)
        Me.pageWrite2.Controls.Add(Me.cmbWriteJobticketVar2)
        Me.pageWrite2.Controls.Add(Me.KryptonLabel15)
        Me.pageWrite2.ImageSmall = CType(resources.GetObject("pageWrite2.ImageSmall"), System.Drawing.Image)
        Me.pageWrite2.Name = "pageWrite2"
        Me.pageWrite2.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite2.Text = "Var2"
        '
        'txtWriteValue2
        '
        Me.txtWriteValue2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue2.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue2.Name = "txtWriteValue2"
        Me.txtWriteValue2.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue2.TabIndex = 140
        '
        'picWriteValue2
        '
        Me.picWriteValue2.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue2.Image = My.Resources.pin_blue
        Me.picWriteValue2.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue2.Name = "picWriteValue2"
        Me.picWriteValue2.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue2.TabIndex = 139
        Me.picWriteValue2.TabStop = False
        '
        'cmdWriteClear2
        '
        Me.cmdWriteClear2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear2.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear2.Name = "cmdWriteClear2"
        Me.cmdWriteClear2.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear2.TabIndex = 138
        Me.cmdWriteClear2.Text = "Clear"
        Me.cmdWriteClear2.Values.Image = CType(resources.GetObject("cmdWriteClear2.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear2.Values.Text = "Clear"
        '
        'picWriteVar2
        '
        Me.picWriteVar2.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar2.Image = My.Resources.pin_blue
        Me.picWriteVar2.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar2.Name = "picWriteVar2"
        Me.picWriteVar2.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar2.TabIndex = 137
        Me.picWriteVar2.TabStop = False
        '
        'KryptonLabel14
        '
        Me.KryptonLabel14.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel14.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel14.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel14.Name = "KryptonLabel14"
        Me.KryptonLabel14.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel14.TabIndex = 136
        Me.KryptonLabel14.Text = "New Value :"
        Me.KryptonLabel14.Values.Text = "New Value :"
        '
        'cmbWriteJobticketVar2
        '
        Me.cmbWriteJobticketVar2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbWriteJobticketVar2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar2.DropDownWidth = 299
        Me.cmbWriteJobticketVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.cmbWriteJobticketVar2.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar2.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar2.Name = "cmbWriteJobticketVar2"
        Me.cmbWriteJobticketVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar2.TabIndex = 135
        '
        'KryptonLabel15
        '
        Me.KryptonLabel15.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel15.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel15.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel15.Name = "KryptonLabel15"
        Me.KryptonLabel15.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel15.TabIndex = 134
        Me.KryptonLabel15.Text = "Jobticket Variable Name :"
        Me.KryptonLabel15.Values.Text = "Jobticket Variable Name :"
        '
        'pageWrite3
        '
        Me.pageWrite3.Controls.Add(Me.txtWriteValue3)
        Me.pageWrite3.Controls.Add(Me.picWriteValue3)
        Me.pageWrite3.Controls.Add(Me.cmdWriteClear3)
        Me.pageWrite3.Controls.Add(Me.picWriteVar3)
        Me.pageWrite3.Controls.Add(Me.KryptonLabel16)
        Me.pageWrite3.Controls.Add(Me.cmbWriteJobticketVar3)
        Me.pageWrite3.Controls.Add(Me.KryptonLabel17)
        Me.pageWrite3.ImageSmall = CType(resources.GetObject("pageWrite3.ImageSmall"), System.Drawing.Image)
        Me.pageWrite3.Name = "pageWrite3"
        Me.pageWrite3.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite3.Text = "Var3"
        '
        'txtWriteValue3
        '
        Me.txtWriteValue3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue3.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue3.Name = "txtWriteValue3"
        Me.txtWriteValue3.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue3.TabIndex = 147
        '
        'picWriteValue3
        '
        Me.picWriteValue3.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue3.Image = My.Resources.pin_blue
        Me.picWriteValue3.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue3.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue3.Name = "picWriteValue3"
        Me.picWriteValue3.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue3.TabIndex = 146
        Me.picWriteValue3.TabStop = False
        '
        'cmdWriteClear3
        '
        Me.cmdWriteClear3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear3.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear3.Name = "cmdWriteClear3"
        Me.cmdWriteClear3.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear3.TabIndex = 145
        Me.cmdWriteClear3.Text = "Clear"
        Me.cmdWriteClear3.Values.Image = CType(resources.GetObject("cmdWriteClear3.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear3.Values.Text = "Clear"
        '
        'picWriteVar3
        '
        Me.picWriteVar3.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar3.Image = My.Resources.pin_blue
        Me.picWriteVar3.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar3.Name = "picWriteVar3"
        Me.picWriteVar3.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar3.TabIndex = 144
        Me.picWriteVar3.TabStop = False
        Me.KryptonLabel16.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel16.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel16.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel16.Name = "KryptonLabel16"
        Me.KryptonLabel16.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel16.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel16.TabIndex = 143
        Me.KryptonLabel16.Text = "New Value :"
        Me.KryptonLabel16.Values.Text = "New Value :"
        Me.cmbWriteJobticketVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ComboBoxDropDown
        Me.cmbWriteJobticketVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbWriteJobticketVar3.DropDownWidth = 299
        Me.cmbWriteJobticketVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar3.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar3.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar3.Name = "cmbWriteJobticketVar3"
        Me.cmbWriteJobticketVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmbWriteJobticketVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar3.TabIndex = 142
        Me.KryptonLabel17.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel17.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel17.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel17.Name = "KryptonLabel17"
        Me.KryptonLabel17.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel17.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel17.TabIndex = 141
        Me.KryptonLabel17.Text = "Jobticket Variable Name :"
        Me.KryptonLabel17.Values.Text = "Jobticket Variable Name :"
        Me.pageWrite4.Controls.Add(Me.txtWriteValue4)
        Me.pageWrite4.Controls.Add(Me.picWriteValue4)
        Me.pageWrite4.Controls.Add(Me.cmdWriteClear4)
        Me.pageWrite4.Controls.Add(Me.picWriteVar4)
        Me.pageWrite4.Controls.Add(Me.KryptonLabel18)
        Me.pageWrite4.Controls.Add(Me.cmbWriteJobticketVar4)
        Me.pageWrite4.Controls.Add(Me.KryptonLabel19)
        Me.pageWrite4.ImageSmall = CType(resources.GetObject("pageWrite4.ImageSmall"), System.Drawing.Image)
        Me.pageWrite4.Name = "pageWrite4"
        Me.pageWrite4.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite4.Text = "Var4"
        Me.txtWriteValue4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue4.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue4.Name = "txtWriteValue4"
        Me.txtWriteValue4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtWriteValue4.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue4.TabIndex = 154
        Me.picWriteValue4.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue4.Image = My.Resources.pin_blue
        Me.picWriteValue4.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue4.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue4.Name = "picWriteValue4"
        Me.picWriteValue4.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue4.TabIndex = 153
        Me.picWriteValue4.TabStop = False
        Me.cmdWriteClear4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear4.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear4.Name = "cmdWriteClear4"
        Me.cmdWriteClear4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdWriteClear4.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear4.TabIndex = 152
        Me.cmdWriteClear4.Text = "Clear"
        Me.cmdWriteClear4.Values.Image = CType(resources.GetObject("cmdWriteClear4.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear4.Values.Text = "Clear"
        Me.picWriteVar4.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar4.Image = My.Resources.pin_blue
        Me.picWriteVar4.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar4.Name = "picWriteVar4"
        Me.picWriteVar4.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar4.TabIndex = 151
        Me.picWriteVar4.TabStop = False
        Me.KryptonLabel18.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel18.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel18.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel18.Name = "KryptonLabel18"
        Me.KryptonLabel18.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel18.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel18.TabIndex = 150
        Me.KryptonLabel18.Text = "New Value :"
        Me.KryptonLabel18.Values.Text = "New Value :"
        Me.cmbWriteJobticketVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ComboBoxDropDown
        Me.cmbWriteJobticketVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbWriteJobticketVar4.DropDownWidth = 299
        Me.cmbWriteJobticketVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar4.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar4.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar4.Name = "cmbWriteJobticketVar4"
        Me.cmbWriteJobticketVar4.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmbWriteJobticketVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar4.TabIndex = 149
        Me.KryptonLabel19.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel19.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel19.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel19.Name = "KryptonLabel19"
        Me.KryptonLabel19.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel19.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel19.TabIndex = 148
        Me.KryptonLabel19.Text = "Jobticket Variable Name :"
        Me.KryptonLabel19.Values.Text = "Jobticket Variable Name :"
        Me.pageWrite5.Controls.Add(Me.txtWriteValue5)
        Me.pageWrite5.Controls.Add(Me.picWriteValue5)
        Me.pageWrite5.Controls.Add(Me.cmdWriteClear5)
        Me.pageWrite5.Controls.Add(Me.picWriteVar5)
        Me.pageWrite5.Controls.Add(Me.KryptonLabel20)
        Me.pageWrite5.Controls.Add(Me.cmbWriteJobticketVar5)
        Me.pageWrite5.Controls.Add(Me.KryptonLabel21)
        Me.pageWrite5.ImageSmall = CType(resources.GetObject("pageWrite5.ImageSmall"), System.Drawing.Image)
        Me.pageWrite5.Name = "pageWrite5"
        Me.pageWrite5.Size = New System.Drawing.Size(386, 165)
        Me.pageWrite5.Text = "Var5"
        Me.txtWriteValue5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWriteValue5.Location = New System.Drawing.Point(32, 88)
        Me.txtWriteValue5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtWriteValue5.Name = "txtWriteValue5"
        Me.txtWriteValue5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtWriteValue5.Size = New System.Drawing.Size(335, 20)
        Me.txtWriteValue5.TabIndex = 161
        Me.picWriteValue5.BackColor = System.Drawing.Color.Transparent
        Me.picWriteValue5.Image = My.Resources.pin_blue
        Me.picWriteValue5.Location = New System.Drawing.Point(10, 90)
        Me.picWriteValue5.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picWriteValue5.Name = "picWriteValue5"
        Me.picWriteValue5.Size = New System.Drawing.Size(16, 16)
        Me.picWriteValue5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteValue5.TabIndex = 160
        Me.picWriteValue5.TabStop = False
        Me.cmdWriteClear5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdWriteClear5.Location = New System.Drawing.Point(302, 126)
        Me.cmdWriteClear5.Name = "cmdWriteClear5"
        Me.cmdWriteClear5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdWriteClear5.Size = New System.Drawing.Size(65, 25)
        Me.cmdWriteClear5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdWriteClear5.TabIndex = 159
        Me.cmdWriteClear5.Text = "Clear"
        Me.cmdWriteClear5.Values.Image = CType(resources.GetObject("cmdWriteClear5.Values.Image"), System.Drawing.Image)
        Me.cmdWriteClear5.Values.Text = "Clear"
        Me.picWriteVar5.BackColor = System.Drawing.Color.Transparent
        Me.picWriteVar5.Image = My.Resources.pin_blue
        Me.picWriteVar5.Location = New System.Drawing.Point(10, 35)
        Me.picWriteVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picWriteVar5.Name = "picWriteVar5"
        Me.picWriteVar5.Size = New System.Drawing.Size(16, 16)
        Me.picWriteVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWriteVar5.TabIndex = 158
        Me.picWriteVar5.TabStop = False
        Me.KryptonLabel20.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel20.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel20.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel20.Name = "KryptonLabel20"
        Me.KryptonLabel20.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel20.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel20.TabIndex = 157
        Me.KryptonLabel20.Text = "New Value :"
        Me.KryptonLabel20.Values.Text = "New Value :"
        Me.cmbWriteJobticketVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ComboBoxDropDown
        Me.cmbWriteJobticketVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.NavigatorMini
        Me.cmbWriteJobticketVar5.DropDownWidth = 299
        Me.cmbWriteJobticketVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbWriteJobticketVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbWriteJobticketVar5.Location = New System.Drawing.Point(32, 32)
        Me.cmbWriteJobticketVar5.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbWriteJobticketVar5.Name = "cmbWriteJobticketVar5"
        Me.cmbWriteJobticketVar5.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmbWriteJobticketVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbWriteJobticketVar5.TabIndex = 156
        Me.KryptonLabel21.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel21.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel21.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel21.Name = "KryptonLabel21"
        Me.KryptonLabel21.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel21.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel21.TabIndex = 155
        Me.KryptonLabel21.Text = "Jobticket Variable Name :"
        Me.KryptonLabel21.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd.Controls.Add(Me.navAdd)
        Me.pageAdd.ImageSmall = CType(resources.GetObject("pageAdd.ImageSmall"), System.Drawing.Image)
        Me.pageAdd.Name = "pageAdd"
        Me.pageAdd.Size = New System.Drawing.Size(388, 192)
        Me.pageAdd.Text = "Add"
        Me.navAdd.AllowPageReorder = False
        Me.navAdd.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navAdd.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.CloseButton.ExtraText = ""
        Me.navAdd.Button.CloseButton.Image = Nothing
        Me.navAdd.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.CloseButton.Text = ""
        Me.navAdd.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navAdd.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navAdd.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.ContextButton.ExtraText = ""
        Me.navAdd.Button.ContextButton.Image = Nothing
        Me.navAdd.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.ContextButton.Text = ""
        Me.navAdd.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.NextButton.ExtraText = ""
        Me.navAdd.Button.NextButton.Image = Nothing
        Me.navAdd.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.NextButton.Text = ""
        Me.navAdd.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navAdd.Button.PreviousButton.ExtraText = ""
        Me.navAdd.Button.PreviousButton.Image = Nothing
        Me.navAdd.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navAdd.Button.PreviousButton.Text = ""
        Me.navAdd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navAdd.Header.HeaderValuesPrimary.Description = ""
        Me.navAdd.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navAdd.Header.HeaderValuesPrimary.Image = Nothing
        Me.navAdd.Header.HeaderValuesSecondary.Description = ""
        Me.navAdd.Header.HeaderValuesSecondary.Heading = " "
        Me.navAdd.Header.HeaderValuesSecondary.Image = Nothing
        Me.navAdd.Location = New System.Drawing.Point(0, 0)
        Me.navAdd.Name = "navAdd"
        Me.navAdd.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageAdd1, Me.pageAdd2, Me.pageAdd3, Me.pageAdd4, Me.pageAdd5})
        Me.navAdd.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.navAdd.SelectedIndex = 0
        Me.navAdd.Size = New System.Drawing.Size(388, 192)
        Me.navAdd.TabIndex = 2
        Me.navAdd.Text = "KryptonNavigator1"
        Me.pageAdd1.Controls.Add(Me.txtAddVar1)
        Me.pageAdd1.Controls.Add(Me.txtAddValue1)
        Me.pageAdd1.Controls.Add(Me.picAddValue1)
        Me.pageAdd1.Controls.Add(Me.cmdAddClear1)
        Me.pageAdd1.Controls.Add(Me.picAddVar1)
        Me.pageAdd1.Controls.Add(Me.KryptonLabel22)
        Me.pageAdd1.Controls.Add(Me.KryptonLabel23)
        Me.pageAdd1.ImageSmall = CType(resources.GetObject("pageAdd1.ImageSmall"), System.Drawing.Image)
        Me.pageAdd1.Name = "pageAdd1"
        Me.pageAdd1.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd1.Text = "Var1"
        Me.txtAddVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar1.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar1.Name = "txtAddVar1"
        Me.txtAddVar1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddVar1.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar1.TabIndex = 141
        Me.txtAddValue1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue1.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue1.Name = "txtAddValue1"
        Me.txtAddValue1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddValue1.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue1.TabIndex = 140
        Me.picAddValue1.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue1.Image = My.Resources.pin_blue
        Me.picAddValue1.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue1.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue1.Name = "picAddValue1"
        Me.picAddValue1.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue1.TabIndex = 139
        Me.picAddValue1.TabStop = False
        Me.cmdAddClear1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear1.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear1.Name = "cmdAddClear1"
        Me.cmdAddClear1.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdAddClear1.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear1.TabIndex = 138
        Me.cmdAddClear1.Text = "Clear"
        Me.cmdAddClear1.Values.Image = CType(resources.GetObject("cmdAddClear1.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear1.Values.Text = "Clear"
        Me.picAddVar1.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar1.Image = My.Resources.pin_blue
        Me.picAddVar1.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar1.Name = "picAddVar1"
        Me.picAddVar1.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar1.TabIndex = 137
        Me.picAddVar1.TabStop = False
        Me.KryptonLabel22.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel22.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel22.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel22.Name = "KryptonLabel22"
        Me.KryptonLabel22.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel22.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel22.TabIndex = 136
        Me.KryptonLabel22.Text = "Value :"
        Me.KryptonLabel22.Values.Text = "Value :"
        Me.KryptonLabel23.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel23.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel23.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel23.Name = "KryptonLabel23"
        Me.KryptonLabel23.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel23.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel23.TabIndex = 134
        Me.KryptonLabel23.Text = "Jobticket Variable Name :"
        Me.KryptonLabel23.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd2.Controls.Add(Me.txtAddVar2)
        Me.pageAdd2.Controls.Add(Me.txtAddValue2)
        Me.pageAdd2.Controls.Add(Me.picAddValue2)
        Me.pageAdd2.Controls.Add(Me.cmdAddClear2)
        Me.pageAdd2.Controls.Add(Me.picAddVar2)
        Me.pageAdd2.Controls.Add(Me.KryptonLabel24)
        Me.pageAdd2.Controls.Add(Me.KryptonLabel25)
        Me.pageAdd2.ImageSmall = CType(resources.GetObject("pageAdd2.ImageSmall"), System.Drawing.Image)
        Me.pageAdd2.Name = "pageAdd2"
        Me.pageAdd2.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd2.Text = "Var2"
        Me.txtAddVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar2.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar2.Name = "txtAddVar2"
        Me.txtAddVar2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddVar2.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar2.TabIndex = 148
        Me.txtAddValue2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue2.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue2.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue2.Name = "txtAddValue2"
        Me.txtAddValue2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddValue2.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue2.TabIndex = 147
        Me.picAddValue2.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue2.Image = My.Resources.pin_blue
        Me.picAddValue2.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue2.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue2.Name = "picAddValue2"
        Me.picAddValue2.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue2.TabIndex = 146
        Me.picAddValue2.TabStop = False
        Me.cmdAddClear2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear2.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear2.Name = "cmdAddClear2"
        Me.cmdAddClear2.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdAddClear2.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear2.TabIndex = 145
        Me.cmdAddClear2.Text = "Clear"
        Me.cmdAddClear2.Values.Image = CType(resources.GetObject("cmdAddClear2.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear2.Values.Text = "Clear"
        Me.picAddVar2.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar2.Image = My.Resources.pin_blue
        Me.picAddVar2.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar2.Name = "picAddVar2"
        Me.picAddVar2.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar2.TabIndex = 144
        Me.picAddVar2.TabStop = False
        Me.KryptonLabel24.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel24.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel24.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel24.Name = "KryptonLabel24"
        Me.KryptonLabel24.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel24.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel24.TabIndex = 143
        Me.KryptonLabel24.Text = "Value :"
        Me.KryptonLabel24.Values.Text = "Value :"
        Me.KryptonLabel25.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel25.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel25.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel25.Name = "KryptonLabel25"
        Me.KryptonLabel25.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel25.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel25.TabIndex = 142
        Me.KryptonLabel25.Text = "Jobticket Variable Name :"
        Me.KryptonLabel25.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd3.Controls.Add(Me.txtAddVar3)
        Me.pageAdd3.Controls.Add(Me.txtAddValue3)
        Me.pageAdd3.Controls.Add(Me.picAddValue3)
        Me.pageAdd3.Controls.Add(Me.cmdAddClear3)
        Me.pageAdd3.Controls.Add(Me.picAddVar3)
        Me.pageAdd3.Controls.Add(Me.KryptonLabel26)
        Me.pageAdd3.Controls.Add(Me.KryptonLabel27)
        Me.pageAdd3.ImageSmall = CType(resources.GetObject("pageAdd3.ImageSmall"), System.Drawing.Image)
        Me.pageAdd3.Name = "pageAdd3"
        Me.pageAdd3.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd3.Text = "Var3"
        Me.txtAddVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar3.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar3.Name = "txtAddVar3"
        Me.txtAddVar3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddVar3.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar3.TabIndex = 148
        Me.txtAddValue3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue3.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue3.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue3.Name = "txtAddValue3"
        Me.txtAddValue3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.txtAddValue3.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue3.TabIndex = 147
        Me.picAddValue3.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue3.Image = My.Resources.pin_blue
        Me.picAddValue3.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue3.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue3.Name = "picAddValue3"
        Me.picAddValue3.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue3.TabIndex = 146
        Me.picAddValue3.TabStop = False
        Me.cmdAddClear3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear3.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear3.Name = "cmdAddClear3"
        Me.cmdAddClear3.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.cmdAddClear3.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear3.TabIndex = 145
        Me.cmdAddClear3.Text = "Clear"
        Me.cmdAddClear3.Values.Image = CType(resources.GetObject("cmdAddClear3.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear3.Values.Text = "Clear"
        Me.picAddVar3.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar3.Image = My.Resources.pin_blue
        Me.picAddVar3.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar3.Name = "picAddVar3"
        Me.picAddVar3.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar3.TabIndex = 144
        Me.picAddVar3.TabStop = False
        Me.KryptonLabel26.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel26.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel26.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel26.Name = "KryptonLabel26"
        Me.KryptonLabel26.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel26.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel26.TabIndex = 143
        Me.KryptonLabel26.Text = "Value :"
        Me.KryptonLabel26.Values.Text = "Value :"
        Me.KryptonLabel27.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel27.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel27.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel27.Name = "KryptonLabel27"
        Me.KryptonLabel27.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Inherit
        Me.KryptonLabel27.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel27.TabIndex = 142
        Me.KryptonLabel27.Text = "Jobticket Variable Name :"
        Me.KryptonLabel27.Values.Text = "Jobticket Variable Name :"
        Me.pageAdd4.Controls.Add(Me.txtAddVar4)
        Me.pageAdd4.Controls.Add(Me.txtAddValue4)
        Me.pageAdd4.Controls.Add(Me.picAddValue4)
        Me.pageAdd4.Controls.Add(Me.cmdAddClear4)
        Me.pageAdd4.Controls.Add(Me.picAddVar4)
        Me.pageAdd4.Controls.Add(Me.KryptonLabel28)
        Me.pageAdd4.Controls.Add(Me.KryptonLabel29)
        Me.pageAdd4.ImageSmall = CType(resources.GetObject("pageAdd4.ImageSmall"), System.Drawing.Image)
        '
        'pageAdd4
        '
        Me.pageAdd4.Name = "pageAdd4"
        Me.pageAdd4.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd4.Text = "Var4"
        '
        'txtAddVar4
        '
        Me.txtAddVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar4.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar4.Name = "txtAddVar4"
        Me.txtAddVar4.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar4.TabIndex = 148
        '
        'txtAddValue4
        '
        Me.txtAddValue4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue4.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue4.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue4.Name = "txtAddValue4"
        Me.txtAddValue4.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue4.TabIndex = 147
        '
        'picAddValue4
        '
        Me.picAddValue4.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue4.Image = My.Resources.pin_blue
        Me.picAddValue4.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue4.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue4.Name = "picAddValue4"
        Me.picAddValue4.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue4.TabIndex = 146
        Me.picAddValue4.TabStop = False
        '
        'cmdAddClear4
        '
        Me.cmdAddClear4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear4.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear4.Name = "cmdAddClear4"
        Me.cmdAddClear4.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear4.TabIndex = 145
        Me.cmdAddClear4.Text = "Clear"
        Me.cmdAddClear4.Values.Image = CType(resources.GetObject("cmdAddClear4.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear4.Values.Text = "Clear"
        '
        'picAddVar4
        '
        Me.picAddVar4.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar4.Image = My.Resources.pin_blue
        Me.picAddVar4.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar4.Name = "picAddVar4"
        Me.picAddVar4.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar4.TabIndex = 144
        Me.picAddVar4.TabStop = False
        '
        'KryptonLabel28
        '
        Me.KryptonLabel28.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel28.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel28.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel28.Name = "KryptonLabel28"
        Me.KryptonLabel28.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel28.TabIndex = 143
        Me.KryptonLabel28.Text = "Value :"
        Me.KryptonLabel28.Values.Text = "Value :"
        '
        'KryptonLabel29
        '
        Me.KryptonLabel29.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel29.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel29.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel29.Name = "KryptonLabel29"
        Me.KryptonLabel29.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel29.TabIndex = 142
        Me.KryptonLabel29.Text = "Jobticket Variable Name :"
        Me.KryptonLabel29.Values.Text = "Jobticket Variable Name :"
        '
        'pageAdd5
        '
        Me.pageAdd5.Controls.Add(Me.txtAddVar5)
        Me.pageAdd5.Controls.Add(Me.txtAddValue5)
        Me.pageAdd5.Controls.Add(Me.picAddValue5)
        Me.pageAdd5.Controls.Add(Me.cmdAddClear5)
        Me.pageAdd5.Controls.Add(Me.picAddVar5)
        Me.pageAdd5.Controls.Add(Me.KryptonLabel30)
        Me.pageAdd5.Controls.Add(Me.KryptonLabel31)
        Me.pageAdd5.ImageSmall = CType(resources.GetObject("pageAdd5.ImageSmall"), System.Drawing.Image)
        Me.pageAdd5.Name = "pageAdd5"
        Me.pageAdd5.Size = New System.Drawing.Size(386, 165)
        Me.pageAdd5.Text = "Var5"
        '
        'txtAddVar5
        '
        Me.txtAddVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddVar5.Location = New System.Drawing.Point(32, 32)
        Me.txtAddVar5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddVar5.Name = "txtAddVar5"
        Me.txtAddVar5.Size = New System.Drawing.Size(335, 20)
        Me.txtAddVar5.TabIndex = 148
        '
        'txtAddValue5
        '
        Me.txtAddValue5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtAddValue5.Location = New System.Drawing.Point(32, 88)
        Me.txtAddValue5.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtAddValue5.Name = "txtAddValue5"
        Me.txtAddValue5.Size = New System.Drawing.Size(335, 20)
        Me.txtAddValue5.TabIndex = 147
        '
        'picAddValue5
        '
        Me.picAddValue5.BackColor = System.Drawing.Color.Transparent
        Me.picAddValue5.Image = My.Resources.pin_blue
        Me.picAddValue5.Location = New System.Drawing.Point(10, 90)
        Me.picAddValue5.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picAddValue5.Name = "picAddValue5"
        Me.picAddValue5.Size = New System.Drawing.Size(16, 16)
        Me.picAddValue5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddValue5.TabIndex = 146
        Me.picAddValue5.TabStop = False
        '
        'cmdAddClear5
        '
        Me.cmdAddClear5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdAddClear5.Location = New System.Drawing.Point(302, 126)
        Me.cmdAddClear5.Name = "cmdAddClear5"
        Me.cmdAddClear5.Size = New System.Drawing.Size(65, 25)
        Me.cmdAddClear5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdAddClear5.TabIndex = 145
        Me.cmdAddClear5.Text = "Clear"
        Me.cmdAddClear5.Values.Image = CType(resources.GetObject("cmdAddClear5.Values.Image"), System.Drawing.Image)
        Me.cmdAddClear5.Values.Text = "Clear"
        '
        'picAddVar5
        '
        Me.picAddVar5.BackColor = System.Drawing.Color.Transparent
        Me.picAddVar5.Image = My.Resources.pin_blue
        Me.picAddVar5.Location = New System.Drawing.Point(10, 34)
        Me.picAddVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picAddVar5.Name = "picAddVar5"
        Me.picAddVar5.Size = New System.Drawing.Size(16, 16)
        Me.picAddVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddVar5.TabIndex = 144
        Me.picAddVar5.TabStop = False
        '
        'KryptonLabel30
        '
        Me.KryptonLabel30.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel30.Location = New System.Drawing.Point(30, 66)
        Me.KryptonLabel30.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel30.Name = "KryptonLabel30"
        Me.KryptonLabel30.Size = New System.Drawing.Size(47, 20)
        Me.KryptonLabel30.TabIndex = 143
        Me.KryptonLabel30.Text = "Value :"
        Me.KryptonLabel30.Values.Text = "Value :"
        '
        'KryptonLabel31
        '
        Me.KryptonLabel31.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel31.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel31.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel31.Name = "KryptonLabel31"
        Me.KryptonLabel31.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel31.TabIndex = 142
        Me.KryptonLabel31.Text = "Jobticket Variable Name :"
        Me.KryptonLabel31.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove
        '
        Me.pageRemove.Controls.Add(Me.navRemove)
        Me.pageRemove.ImageSmall = CType(resources.GetObject("pageRemove.ImageSmall"), System.Drawing.Image)
        Me.pageRemove.Name = "pageRemove"
        Me.pageRemove.Size = New System.Drawing.Size(388, 192)
        Me.pageRemove.Text = "Remove"
        '
        'navRemove
        '
        Me.navRemove.AllowPageReorder = False
        Me.navRemove.Button.ButtonDisplayLogic = ComponentFactory.Krypton.Navigator.ButtonDisplayLogic.None
        Me.navRemove.Button.CloseButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.CloseButton.ExtraText = ""
        Me.navRemove.Button.CloseButton.Image = Nothing
        Me.navRemove.Button.CloseButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.CloseButton.Text = ""
        Me.navRemove.Button.CloseButtonAction = ComponentFactory.Krypton.Navigator.CloseButtonAction.None
        Me.navRemove.Button.CloseButtonDisplay = ComponentFactory.Krypton.Navigator.ButtonDisplay.Hide
        Me.navRemove.Button.ContextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.ContextButton.ExtraText = ""
        Me.navRemove.Button.ContextButton.Image = Nothing
        Me.navRemove.Button.ContextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.ContextButton.Text = ""
        Me.navRemove.Button.NextButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.NextButton.ExtraText = ""
        Me.navRemove.Button.NextButton.Image = Nothing
        Me.navRemove.Button.NextButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.NextButton.Text = ""
        Me.navRemove.Button.PreviousButton.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.navRemove.Button.PreviousButton.ExtraText = ""
        Me.navRemove.Button.PreviousButton.Image = Nothing
        Me.navRemove.Button.PreviousButton.Orientation = ComponentFactory.Krypton.Toolkit.PaletteButtonOrientation.Inherit
        Me.navRemove.Button.PreviousButton.Text = ""
        Me.navRemove.Dock = System.Windows.Forms.DockStyle.Fill
        Me.navRemove.Header.HeaderValuesPrimary.Description = ""
        Me.navRemove.Header.HeaderValuesPrimary.Heading = "(Empty)"
        Me.navRemove.Header.HeaderValuesPrimary.Image = Nothing
        Me.navRemove.Header.HeaderValuesSecondary.Description = ""
        Me.navRemove.Header.HeaderValuesSecondary.Heading = " "
        Me.navRemove.Header.HeaderValuesSecondary.Image = Nothing
        Me.navRemove.Location = New System.Drawing.Point(0, 0)
        Me.navRemove.Name = "navRemove"
        Me.navRemove.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.pageRemove1, Me.pageRemove2, Me.pageRemove3, Me.pageRemove4, Me.pageRemove5})
        Me.navRemove.SelectedIndex = 0
        Me.navRemove.Size = New System.Drawing.Size(388, 192)
        Me.navRemove.TabIndex = 3
        Me.navRemove.Text = "KryptonNavigator1"
        '
        'pageRemove1
        '
        Me.pageRemove1.Controls.Add(Me.cmbRemoveVar1)
        Me.pageRemove1.Controls.Add(Me.cmdRemoveClear1)
        Me.pageRemove1.Controls.Add(Me.picRemoveVar1)
        Me.pageRemove1.Controls.Add(Me.KryptonLabel32)
        Me.pageRemove1.ImageSmall = CType(resources.GetObject("pageRemove1.ImageSmall"), System.Drawing.Image)
        Me.pageRemove1.Name = "pageRemove1"
        Me.pageRemove1.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove1.Text = "Var1"
        '
        'cmbRemoveVar1
        '
        Me.cmbRemoveVar1.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar1.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar1.DropDownWidth = 299
        Me.cmbRemoveVar1.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar1.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar1.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar1.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar1.Name = "cmbRemoveVar1"
        Me.cmbRemoveVar1.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar1.TabIndex = 155
        '
        'cmdRemoveClear1
        '
        Me.cmdRemoveClear1.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear1.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear1.Name = "cmdRemoveClear1"
        Me.cmdRemoveClear1.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear1.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear1.TabIndex = 144
        Me.cmdRemoveClear1.Text = "Clear"
        Me.cmdRemoveClear1.Values.Image = CType(resources.GetObject("cmdRemoveClear1.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear1.Values.Text = "Clear"
        '
        'picRemoveVar1
        '
        Me.picRemoveVar1.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar1.Image = My.Resources.pin_blue
        Me.picRemoveVar1.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar1.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar1.Name = "picRemoveVar1"
        Me.picRemoveVar1.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar1.TabIndex = 143
        Me.picRemoveVar1.TabStop = False
        '
        'KryptonLabel32
        '
        Me.KryptonLabel32.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel32.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel32.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel32.Name = "KryptonLabel32"
        Me.KryptonLabel32.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel32.TabIndex = 142
        Me.KryptonLabel32.Text = "Jobticket Variable Name :"
        Me.KryptonLabel32.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove2
        '
        Me.pageRemove2.Controls.Add(Me.cmbRemoveVar2)
        Me.pageRemove2.Controls.Add(Me.cmdRemoveClear2)
        Me.pageRemove2.Controls.Add(Me.picRemoveVar2)
        Me.pageRemove2.Controls.Add(Me.KryptonLabel33)
        Me.pageRemove2.ImageSmall = CType(resources.GetObject("pageRemove2.ImageSmall"), System.Drawing.Image)
        Me.pageRemove2.Name = "pageRemove2"
        Me.pageRemove2.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove2.Text = "Var2"
        '
        'cmbRemoveVar2
        '
        Me.cmbRemoveVar2.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar2.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar2.DropDownWidth = 299
        Me.cmbRemoveVar2.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar2.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar2.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar2.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar2.Name = "cmbRemoveVar2"
        Me.cmbRemoveVar2.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar2.TabIndex = 155
        '
        'cmdRemoveClear2
        '
        Me.cmdRemoveClear2.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear2.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear2.Name = "cmdRemoveClear2"
        Me.cmdRemoveClear2.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear2.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear2.TabIndex = 148
        Me.cmdRemoveClear2.Text = "Clear"
        Me.cmdRemoveClear2.Values.Image = CType(resources.GetObject("cmdRemoveClear2.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear2.Values.Text = "Clear"
        '
        'picRemoveVar2
        '
        Me.picRemoveVar2.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar2.Image = My.Resources.pin_blue
        Me.picRemoveVar2.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar2.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar2.Name = "picRemoveVar2"
        Me.picRemoveVar2.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar2.TabIndex = 147
        Me.picRemoveVar2.TabStop = False
        '
        'KryptonLabel33
        '
        Me.KryptonLabel33.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel33.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel33.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel33.Name = "KryptonLabel33"
        Me.KryptonLabel33.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel33.TabIndex = 146
        Me.KryptonLabel33.Text = "Jobticket Variable Name :"
        Me.KryptonLabel33.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove3
        '
        Me.pageRemove3.Controls.Add(Me.cmbRemoveVar3)
        Me.pageRemove3.Controls.Add(Me.cmdRemoveClear3)
        Me.pageRemove3.Controls.Add(Me.picRemoveVar3)
        Me.pageRemove3.Controls.Add(Me.KryptonLabel34)
        Me.pageRemove3.ImageSmall = CType(resources.GetObject("pageRemove3.ImageSmall"), System.Drawing.Image)
        Me.pageRemove3.Name = "pageRemove3"
        Me.pageRemove3.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove3.Text = "Var3"
        '
        'cmbRemoveVar3
        '
        Me.cmbRemoveVar3.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar3.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar3.DropDownWidth = 299
        Me.cmbRemoveVar3.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar3.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar3.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar3.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar3.Name = "cmbRemoveVar3"
        Me.cmbRemoveVar3.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar3.TabIndex = 155
        '
        'cmdRemoveClear3
        '
        Me.cmdRemoveClear3.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear3.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear3.Name = "cmdRemoveClear3"
        Me.cmdRemoveClear3.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear3.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear3.TabIndex = 153
        Me.cmdRemoveClear3.Text = "Clear"
        Me.cmdRemoveClear3.Values.Image = CType(resources.GetObject("cmdRemoveClear3.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear3.Values.Text = "Clear"
        '
        'picRemoveVar3
        '
        Me.picRemoveVar3.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar3.Image = My.Resources.pin_blue
        Me.picRemoveVar3.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar3.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar3.Name = "picRemoveVar3"
        Me.picRemoveVar3.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar3.TabIndex = 151
        Me.picRemoveVar3.TabStop = False
        '
        'KryptonLabel34
        '
        Me.KryptonLabel34.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel34.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel34.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel34.Name = "KryptonLabel34"
        Me.KryptonLabel34.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel34.TabIndex = 150
        Me.KryptonLabel34.Text = "Jobticket Variable Name :"
        Me.KryptonLabel34.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove4
        '
        Me.pageRemove4.Controls.Add(Me.cmbRemoveVar4)
        Me.pageRemove4.Controls.Add(Me.cmdRemoveClear4)
        Me.pageRemove4.Controls.Add(Me.picRemoveVar4)
        Me.pageRemove4.Controls.Add(Me.KryptonLabel35)
        Me.pageRemove4.ImageSmall = CType(resources.GetObject("pageRemove4.ImageSmall"), System.Drawing.Image)
        Me.pageRemove4.Name = "pageRemove4"
        Me.pageRemove4.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove4.Text = "Var4"
        '
        'cmbRemoveVar4
        '
        Me.cmbRemoveVar4.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar4.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar4.DropDownWidth = 299
        Me.cmbRemoveVar4.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar4.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar4.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar4.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar4.Name = "cmbRemoveVar4"
        Me.cmbRemoveVar4.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar4.TabIndex = 155
        '
        'cmdRemoveClear4
        '
        Me.cmdRemoveClear4.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear4.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear4.Name = "cmdRemoveClear4"
        Me.cmdRemoveClear4.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear4.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear4.TabIndex = 153
        Me.cmdRemoveClear4.Text = "Clear"
        Me.cmdRemoveClear4.Values.Image = CType(resources.GetObject("cmdRemoveClear4.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear4.Values.Text = "Clear"
        '
        'picRemoveVar4
        '
        Me.picRemoveVar4.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar4.Image = My.Resources.pin_blue
        Me.picRemoveVar4.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar4.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar4.Name = "picRemoveVar4"
        Me.picRemoveVar4.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar4.TabIndex = 151
        Me.picRemoveVar4.TabStop = False
        '
        'KryptonLabel35
        '
        Me.KryptonLabel35.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel35.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel35.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel35.Name = "KryptonLabel35"
        Me.KryptonLabel35.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel35.TabIndex = 150
        Me.KryptonLabel35.Text = "Jobticket Variable Name :"
        Me.KryptonLabel35.Values.Text = "Jobticket Variable Name :"
        '
        'pageRemove5
        '
        Me.pageRemove5.Controls.Add(Me.cmbRemoveVar5)
        Me.pageRemove5.Controls.Add(Me.cmdRemoveClear5)
        Me.pageRemove5.Controls.Add(Me.picRemoveVar5)
        Me.pageRemove5.Controls.Add(Me.KryptonLabel36)
        Me.pageRemove5.ImageSmall = CType(resources.GetObject("pageRemove5.ImageSmall"), System.Drawing.Image)
        Me.pageRemove5.Name = "pageRemove5"
        Me.pageRemove5.Size = New System.Drawing.Size(386, 165)
        Me.pageRemove5.Text = "Var5"
        '
        'cmbRemoveVar5
        '
        Me.cmbRemoveVar5.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.cmbRemoveVar5.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.cmbRemoveVar5.DropDownWidth = 299
        Me.cmbRemoveVar5.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbRemoveVar5.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Form
        Me.cmbRemoveVar5.Location = New System.Drawing.Point(32, 31)
        Me.cmbRemoveVar5.Margin = New System.Windows.Forms.Padding(3, 3, 15, 3)
        Me.cmbRemoveVar5.Name = "cmbRemoveVar5"
        Me.cmbRemoveVar5.Size = New System.Drawing.Size(335, 21)
        Me.cmbRemoveVar5.TabIndex = 154
        '
        'cmdRemoveClear5
        '
        Me.cmdRemoveClear5.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdRemoveClear5.Location = New System.Drawing.Point(302, 126)
        Me.cmdRemoveClear5.Name = "cmdRemoveClear5"
        Me.cmdRemoveClear5.Size = New System.Drawing.Size(65, 25)
        Me.cmdRemoveClear5.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdRemoveClear5.TabIndex = 153
        Me.cmdRemoveClear5.Text = "Clear"
        Me.cmdRemoveClear5.Values.Image = CType(resources.GetObject("cmdRemoveClear5.Values.Image"), System.Drawing.Image)
        Me.cmdRemoveClear5.Values.Text = "Clear"
        '
        'picRemoveVar5
        '
        Me.picRemoveVar5.BackColor = System.Drawing.Color.Transparent
        Me.picRemoveVar5.Image = My.Resources.pin_blue
        Me.picRemoveVar5.Location = New System.Drawing.Point(10, 34)
        Me.picRemoveVar5.Margin = New System.Windows.Forms.Padding(10, 3, 3, 3)
        Me.picRemoveVar5.Name = "picRemoveVar5"
        Me.picRemoveVar5.Size = New System.Drawing.Size(16, 16)
        Me.picRemoveVar5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRemoveVar5.TabIndex = 151
        Me.picRemoveVar5.TabStop = False
        '
        'KryptonLabel36
        '
        Me.KryptonLabel36.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel36.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel36.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel36.Name = "KryptonLabel36"
        Me.KryptonLabel36.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel36.TabIndex = 150
        Me.KryptonLabel36.Text = "Jobticket Variable Name :"
        Me.KryptonLabel36.Values.Text = "Jobticket Variable Name :"
        '
        'pageInteractive
        '
        Me.pageInteractive.Controls.Add(Me.cmdInteractiveRemove)
        Me.pageInteractive.Controls.Add(Me.cmdInteractiveAdd)
        Me.pageInteractive.Controls.Add(Me.cmdInteractiveSave)
        Me.pageInteractive.Controls.Add(Me.txtInteractiveValue)
        Me.pageInteractive.Controls.Add(Me.KryptonLabel37)
        Me.pageInteractive.Controls.Add(Me.cmbInteractiveVariable)
        Me.pageInteractive.Controls.Add(Me.KryptonLabel38)
        Me.pageInteractive.ImageSmall = CType(resources.GetObject("pageInteractive.ImageSmall"), System.Drawing.Image)
        Me.pageInteractive.Name = "pageInteractive"
        Me.pageInteractive.Size = New System.Drawing.Size(388, 192)
        Me.pageInteractive.Text = "Interactive"
        '
        'cmdInteractiveRemove
        '
        Me.cmdInteractiveRemove.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdInteractiveRemove.Location = New System.Drawing.Point(279, 130)
        Me.cmdInteractiveRemove.Margin = New System.Windows.Forms.Padding(3, 15, 3, 15)
        Me.cmdInteractiveRemove.Name = "cmdInteractiveRemove"
        Me.cmdInteractiveRemove.Size = New System.Drawing.Size(90, 25)
        Me.cmdInteractiveRemove.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdInteractiveRemove.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, 5, -1)
        Me.cmdInteractiveRemove.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdInteractiveRemove.TabIndex = 142
        Me.cmdInteractiveRemove.Text = "Remove"
        Me.cmdInteractiveRemove.Values.Image = CType(resources.GetObject("cmdInteractiveRemove.Values.Image"), System.Drawing.Image)
        Me.cmdInteractiveRemove.Values.Text = "Remove"
        '
        'cmdInteractiveAdd
        '
        Me.cmdInteractiveAdd.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdInteractiveAdd.Location = New System.Drawing.Point(183, 130)
        Me.cmdInteractiveAdd.Margin = New System.Windows.Forms.Padding(3, 15, 3, 15)
        Me.cmdInteractiveAdd.Name = "cmdInteractiveAdd"
        Me.cmdInteractiveAdd.Size = New System.Drawing.Size(90, 25)
        Me.cmdInteractiveAdd.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdInteractiveAdd.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, 5, -1)
        Me.cmdInteractiveAdd.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdInteractiveAdd.TabIndex = 141
        Me.cmdInteractiveAdd.Text = "Add"
        Me.cmdInteractiveAdd.Values.Image = CType(resources.GetObject("cmdInteractiveAdd.Values.Image"), System.Drawing.Image)
        Me.cmdInteractiveAdd.Values.Text = "Add"
        '
        'cmdInteractiveSave
        '
        Me.cmdInteractiveSave.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdInteractiveSave.Location = New System.Drawing.Point(17, 130)
        Me.cmdInteractiveSave.Margin = New System.Windows.Forms.Padding(3, 15, 3, 15)
        Me.cmdInteractiveSave.Name = "cmdInteractiveSave"
        Me.cmdInteractiveSave.Size = New System.Drawing.Size(90, 25)
        Me.cmdInteractiveSave.StateCommon.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.cmdInteractiveSave.StateCommon.Content.Padding = New System.Windows.Forms.Padding(5, -1, 5, -1)
        Me.cmdInteractiveSave.StateCommon.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Far
        Me.cmdInteractiveSave.TabIndex = 140
        Me.cmdInteractiveSave.Text = "Save"
        Me.cmdInteractiveSave.Values.Image = CType(resources.GetObject("cmdInteractiveSave.Values.Image"), System.Drawing.Image)
        Me.cmdInteractiveSave.Values.Text = "Save"
        '
        'txtInteractiveValue
        '
        Me.txtInteractiveValue.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtInteractiveValue.Location = New System.Drawing.Point(17, 92)
        Me.txtInteractiveValue.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtInteractiveValue.Name = "txtInteractiveValue"
        Me.txtInteractiveValue.Size = New System.Drawing.Size(352, 20)
        Me.txtInteractiveValue.TabIndex = 139
        '
        'KryptonLabel37
        '
        Me.KryptonLabel37.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel37.Location = New System.Drawing.Point(13, 70)
        Me.KryptonLabel37.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel37.Name = "KryptonLabel37"
        Me.KryptonLabel37.Size = New System.Drawing.Size(75, 20)
        Me.KryptonLabel37.TabIndex = 136
        Me.KryptonLabel37.Text = "New Value :"
        Me.KryptonLabel37.Values.Text = "New Value :"
        '
        'cmbInteractiveVariable
        '
        Me.cmbInteractiveVariable.DropBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.cmbInteractiveVariable.DropButtonStyle = CType(11, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cmbInteractiveVariable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbInteractiveVariable.DropDownWidth = 299
        Me.cmbInteractiveVariable.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.cmbInteractiveVariable.ItemStyle = CType(12, ComponentFactory.Krypton.Toolkit.ButtonStyle)
        Me.cmbInteractiveVariable.Location = New System.Drawing.Point(17, 32)
        Me.cmbInteractiveVariable.Margin = New System.Windows.Forms.Padding(15, 3, 15, 3)
        Me.cmbInteractiveVariable.Name = "cmbInteractiveVariable"
        Me.cmbInteractiveVariable.Size = New System.Drawing.Size(352, 21)
        Me.cmbInteractiveVariable.TabIndex = 135
        '
        'KryptonLabel38
        '
        Me.KryptonLabel38.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel38.Location = New System.Drawing.Point(14, 10)
        Me.KryptonLabel38.Margin = New System.Windows.Forms.Padding(10, 10, 3, 3)
        Me.KryptonLabel38.Name = "KryptonLabel38"
        Me.KryptonLabel38.Size = New System.Drawing.Size(149, 20)
        Me.KryptonLabel38.TabIndex = 134
        Me.KryptonLabel38.Text = "Jobticket Variable Name :"
        Me.KryptonLabel38.Values.Text = "Jobticket Variable Name :"
        '
        'pageSendFile
        '
        Me.pageSendFile.Controls.Add(Me.KryptonLabel40)
        Me.pageSendFile.Controls.Add(Me.picWEBfile)
        Me.pageSendFile.Controls.Add(Me.txtWEBfile)
        Me.pageSendFile.Controls.Add(Me.cmdBrowseWEBfile)
        Me.pageSendFile.Controls.Add(Me.KryptonLabel41)
        Me.pageSendFile.Controls.Add(Me.picWEBfileDescription)
        Me.pageSendFile.Controls.Add(Me.txtWEBfileDescription)
        Me.pageSendFile.Controls.Add(Me.KryptonLabel42)
        Me.pageSendFile.Controls.Add(Me.picWEBroot)
        Me.pageSendFile.Controls.Add(Me.txtWEBroot)
        Me.pageSendFile.Controls.Add(Me.cmdBrowseWEBroot)
        Me.pageSendFile.ImageSmall = CType(resources.GetObject("pageSendFile.ImageSmall"), System.Drawing.Image)
        Me.pageSendFile.Name = "pageSendFile"
        Me.pageSendFile.Size = New System.Drawing.Size(388, 192)
        Me.pageSendFile.Text = "Send File"
        '
        'KryptonLabel40
        '
        Me.KryptonLabel40.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel40.Location = New System.Drawing.Point(29, 10)
        Me.KryptonLabel40.Name = "KryptonLabel40"
        Me.KryptonLabel40.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel40.TabIndex = 160
        Me.KryptonLabel40.Text = "Send file :"
        Me.KryptonLabel40.Values.Text = "Send file :"
        '
        'picWEBfile
        '
        Me.picWEBfile.BackColor = System.Drawing.Color.Transparent
        Me.picWEBfile.Image = My.Resources.pin_blue
        Me.picWEBfile.Location = New System.Drawing.Point(10, 35)
        Me.picWEBfile.Name = "picWEBfile"
        Me.picWEBfile.Size = New System.Drawing.Size(16, 16)
        Me.picWEBfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWEBfile.TabIndex = 161
        Me.picWEBfile.TabStop = False
        '
        'txtWEBfile
        '
        Me.txtWEBfile.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWEBfile.Location = New System.Drawing.Point(32, 33)
        Me.txtWEBfile.Name = "txtWEBfile"
        Me.txtWEBfile.Size = New System.Drawing.Size(300, 20)
        Me.txtWEBfile.TabIndex = 162
        '
        'cmdBrowseWEBfile
        '
        Me.cmdBrowseWEBfile.AutoSize = True
        Me.cmdBrowseWEBfile.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseWEBfile.Location = New System.Drawing.Point(340, 30)
        Me.cmdBrowseWEBfile.Name = "cmdBrowseWEBfile"
        Me.cmdBrowseWEBfile.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseWEBfile.TabIndex = 163
        Me.cmdBrowseWEBfile.Values.Image = My.Resources.hotfolder_16xp
        Me.cmdBrowseWEBfile.Values.Text = ""
        '
        'KryptonLabel41
        '
        Me.KryptonLabel41.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel41.Location = New System.Drawing.Point(29, 60)
        Me.KryptonLabel41.Name = "KryptonLabel41"
        Me.KryptonLabel41.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel41.TabIndex = 164
        Me.KryptonLabel41.Text = "Description :"
        Me.KryptonLabel41.Values.Text = "Description :"
        '
        'picWEBfileDescription
        '
        Me.picWEBfileDescription.BackColor = System.Drawing.Color.Transparent
        Me.picWEBfileDescription.Image = My.Resources.pin_blue
        Me.picWEBfileDescription.Location = New System.Drawing.Point(10, 85)
        Me.picWEBfileDescription.Name = "picWEBfileDescription"
        Me.picWEBfileDescription.Size = New System.Drawing.Size(16, 16)
        Me.picWEBfileDescription.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWEBfileDescription.TabIndex = 165
        Me.picWEBfileDescription.TabStop = False
        '
        'txtWEBfileDescription
        '
        Me.txtWEBfileDescription.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWEBfileDescription.Location = New System.Drawing.Point(32, 83)
        Me.txtWEBfileDescription.Name = "txtWEBfileDescription"
        Me.txtWEBfileDescription.Size = New System.Drawing.Size(335, 20)
        Me.txtWEBfileDescription.TabIndex = 166
        '
        'KryptonLabel42
        '
        Me.KryptonLabel42.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel42.Location = New System.Drawing.Point(29, 110)
        Me.KryptonLabel42.Name = "KryptonLabel42"
        Me.KryptonLabel42.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel42.TabIndex = 167
        Me.KryptonLabel42.Text = "WEB root :"
        Me.KryptonLabel42.Values.Text = "WEB root :"
        '
        'picWEBroot
        '
        Me.picWEBroot.BackColor = System.Drawing.Color.Transparent
        Me.picWEBroot.Image = My.Resources.pin_blue
        Me.picWEBroot.Location = New System.Drawing.Point(10, 135)
        Me.picWEBroot.Name = "picWEBroot"
        Me.picWEBroot.Size = New System.Drawing.Size(16, 16)
        Me.picWEBroot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picWEBroot.TabIndex = 168
        Me.picWEBroot.TabStop = False
        '
        'txtWEBroot
        '
        Me.txtWEBroot.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtWEBroot.Location = New System.Drawing.Point(32, 133)
        Me.txtWEBroot.Name = "txtWEBroot"
        Me.txtWEBroot.Size = New System.Drawing.Size(300, 20)
        Me.txtWEBroot.TabIndex = 169
        '
        'cmdBrowseWEBroot
        '
        Me.cmdBrowseWEBroot.AutoSize = True
        Me.cmdBrowseWEBroot.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseWEBroot.Location = New System.Drawing.Point(340, 130)
        Me.cmdBrowseWEBroot.Name = "cmdBrowseWEBroot"
        Me.cmdBrowseWEBroot.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseWEBroot.TabIndex = 170
        Me.cmdBrowseWEBroot.Values.Image = My.Resources.hotfolder_16xp
        Me.cmdBrowseWEBroot.Values.Text = ""
        '
        'cmdBrowseJobticket
        '
        Me.cmdBrowseJobticket.AutoSize = True
        Me.cmdBrowseJobticket.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdBrowseJobticket.Location = New System.Drawing.Point(345, 29)
        Me.cmdBrowseJobticket.Name = "cmdBrowseJobticket"
        Me.cmdBrowseJobticket.Size = New System.Drawing.Size(25, 24)
        Me.cmdBrowseJobticket.TabIndex = 105
        Me.cmdBrowseJobticket.Values.Image = My.Resources.hotfolder_16xp
        Me.cmdBrowseJobticket.Values.Text = ""
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel1.Location = New System.Drawing.Point(22, 11)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(65, 20)
        Me.KryptonLabel1.TabIndex = 104
        Me.KryptonLabel1.Text = "Jobticket :"
        Me.KryptonLabel1.Values.Text = "Jobticket :"
        '
        'txtJobTicket
        '
        Me.txtJobTicket.DropBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.ControlClient
        Me.txtJobTicket.DropButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.InputControl
        Me.txtJobTicket.DropDownWidth = 312
        Me.txtJobTicket.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtJobTicket.ItemStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.ListItem
        Me.txtJobTicket.Location = New System.Drawing.Point(27, 33)
        Me.txtJobTicket.Margin = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.txtJobTicket.Name = "txtJobTicket"
        Me.txtJobTicket.Size = New System.Drawing.Size(312, 21)
        Me.txtJobTicket.TabIndex = 103
        '
        'picJobticket
        '
        Me.picJobticket.BackColor = System.Drawing.Color.Transparent
        Me.picJobticket.Image = My.Resources.pin_blue
        Me.picJobticket.Location = New System.Drawing.Point(5, 35)
        Me.picJobticket.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
        Me.picJobticket.Name = "picJobticket"
        Me.picJobticket.Size = New System.Drawing.Size(16, 16)
        Me.picJobticket.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picJobticket.TabIndex = 102
        Me.picJobticket.TabStop = False
        '
        'optFILE
        '
        Me.optFILE.Checked = True
        Me.optFILE.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optFILE.Location = New System.Drawing.Point(240, 9)
        Me.optFILE.Name = "optFILE"
        Me.optFILE.Size = New System.Drawing.Size(70, 20)
        Me.optFILE.TabIndex = 150
        Me.optFILE.Text = "File"
        Me.optFILE.Values.Text = "File"
        '
        'optDATABASE
        '
        Me.optDATABASE.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.optDATABASE.Location = New System.Drawing.Point(310, 9)
        Me.optDATABASE.Name = "optDATABASE"
        Me.optDATABASE.Size = New System.Drawing.Size(70, 20)
        Me.optDATABASE.TabIndex = 151
        Me.optDATABASE.Text = "Database"
        Me.optDATABASE.Values.Text = "Database"
        '
        'KryptonLabel39
        '
        Me.KryptonLabel39.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.KryptonLabel39.Location = New System.Drawing.Point(180, 11)
        Me.KryptonLabel39.Name = "KryptonLabel39"
        Me.KryptonLabel39.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel39.TabIndex = 152
        Me.KryptonLabel39.Text = "Source :"
        Me.KryptonLabel39.Values.Text = "Source :"
        '
        'lblTicketID
        '
        Me.lblTicketID.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblTicketID.Location = New System.Drawing.Point(22, 58)
        Me.lblTicketID.Name = "lblTicketID"
        Me.lblTicketID.Size = New System.Drawing.Size(70, 20)
        Me.lblTicketID.TabIndex = 153
        Me.lblTicketID.Text = "Ticket ID :"
        Me.lblTicketID.Values.Text = "Ticket ID :"
        '
        'picTicketID
        '
        Me.picTicketID.BackColor = System.Drawing.Color.Transparent
        Me.picTicketID.Image = My.Resources.pin_blue
        Me.picTicketID.Location = New System.Drawing.Point(5, 82)
        Me.picTicketID.Name = "picTicketID"
        Me.picTicketID.Size = New System.Drawing.Size(16, 16)
        Me.picTicketID.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTicketID.TabIndex = 154
        Me.picTicketID.TabStop = False
        '
        'txtTicketID
        '
        Me.txtTicketID.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtTicketID.Location = New System.Drawing.Point(27, 80)
        Me.txtTicketID.Name = "txtTicketID"
        Me.txtTicketID.Size = New System.Drawing.Size(200, 20)
        Me.txtTicketID.TabIndex = 155
        '
        'chkCloseTicket
        '
        Me.chkCloseTicket.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.chkCloseTicket.Location = New System.Drawing.Point(240, 80)
        Me.chkCloseTicket.Name = "chkCloseTicket"
        Me.chkCloseTicket.Size = New System.Drawing.Size(90, 20)
        Me.chkCloseTicket.TabIndex = 156
        Me.chkCloseTicket.Text = "Close ticket"
        Me.chkCloseTicket.Values.Text = "Close ticket"
        '
        'lblFeedback
        '
        Me.lblFeedback.LabelStyle = ComponentFactory.Krypton.Toolkit.LabelStyle.NormalControl
        Me.lblFeedback.Location = New System.Drawing.Point(22, 105)
        Me.lblFeedback.Name = "lblFeedback"
        Me.lblFeedback.Size = New System.Drawing.Size(70, 20)
        Me.lblFeedback.TabIndex = 157
        Me.lblFeedback.Text = "Feedback :"
        Me.lblFeedback.Values.Text = "Feedback :"
        '
        'picFeedback
        '
        Me.picFeedback.BackColor = System.Drawing.Color.Transparent
        Me.picFeedback.Image = My.Resources.pin_blue
        Me.picFeedback.Location = New System.Drawing.Point(5, 129)
        Me.picFeedback.Name = "picFeedback"
        Me.picFeedback.Size = New System.Drawing.Size(16, 16)
        Me.picFeedback.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picFeedback.TabIndex = 158
        Me.picFeedback.TabStop = False
        '
        'txtFeedback
        '
        Me.txtFeedback.InputControlStyle = ComponentFactory.Krypton.Toolkit.InputControlStyle.Standalone
        Me.txtFeedback.Location = New System.Drawing.Point(27, 127)
        Me.txtFeedback.Name = "txtFeedback"
        Me.txtFeedback.Size = New System.Drawing.Size(343, 20)
        Me.txtFeedback.TabIndex = 159
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(49, 389)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 101
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdCancel.Location = New System.Drawing.Point(290, 396)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(111, 25)
        Me.cmdCancel.TabIndex = 100
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.Values.Text = "&Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.ButtonStyle = ComponentFactory.Krypton.Toolkit.ButtonStyle.Standalone
        Me.cmdOk.Location = New System.Drawing.Point(49, 396)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(235, 25)
        Me.cmdOk.TabIndex = 99
        Me.cmdOk.Text = "&Ok"
        Me.cmdOk.Values.Text = "&Ok"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = CType(resources.GetObject("picIcon.Image"), System.Drawing.Image)
        Me.picIcon.Location = New System.Drawing.Point(11, 389)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabIndex = 98
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandJobTicket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 433)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandJobTicket"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JobTicket Properties"
        CType(Me.KryptonPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonPanel.ResumeLayout(False)
        CType(Me.KryptonGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonGroup1.Panel.PerformLayout()
        CType(Me.KryptonGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonGroup1.ResumeLayout(False)
        CType(Me.navMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navMain.ResumeLayout(False)
        CType(Me.pageRead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRead.ResumeLayout(False)
        CType(Me.navRead, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navRead.ResumeLayout(False)
        CType(Me.pageReadVar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar1.ResumeLayout(False)
        Me.pageReadVar1.PerformLayout()
        CType(Me.picReadVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadTicketVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar2.ResumeLayout(False)
        Me.pageReadVar2.PerformLayout()
        CType(Me.picReadVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar3.ResumeLayout(False)
        Me.pageReadVar3.PerformLayout()
        CType(Me.picReadVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar4.ResumeLayout(False)
        Me.pageReadVar4.PerformLayout()
        CType(Me.picReadVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageReadVar5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageReadVar5.ResumeLayout(False)
        Me.pageReadVar5.PerformLayout()
        CType(Me.picReadVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadJobticketVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReadVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite.ResumeLayout(False)
        CType(Me.navWrite, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navWrite.ResumeLayout(False)
        CType(Me.pageWrite1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite1.ResumeLayout(False)
        Me.pageWrite1.PerformLayout()
        CType(Me.picWriteValue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite2.ResumeLayout(False)
        Me.pageWrite2.PerformLayout()
        CType(Me.picWriteValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite3.ResumeLayout(False)
        Me.pageWrite3.PerformLayout()
        CType(Me.picWriteValue3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite4.ResumeLayout(False)
        Me.pageWrite4.PerformLayout()
        CType(Me.picWriteValue4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageWrite5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageWrite5.ResumeLayout(False)
        Me.pageWrite5.PerformLayout()
        CType(Me.picWriteValue5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picWriteVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbWriteJobticketVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd.ResumeLayout(False)
        CType(Me.navAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navAdd.ResumeLayout(False)
        CType(Me.pageAdd1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd1.ResumeLayout(False)
        Me.pageAdd1.PerformLayout()
        CType(Me.picAddValue1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd2.ResumeLayout(False)
        Me.pageAdd2.PerformLayout()
        CType(Me.picAddValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd3.ResumeLayout(False)
        Me.pageAdd3.PerformLayout()
        CType(Me.picAddValue3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd4.ResumeLayout(False)
        Me.pageAdd4.PerformLayout()
        CType(Me.picAddValue4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageAdd5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageAdd5.ResumeLayout(False)
        Me.pageAdd5.PerformLayout()
        CType(Me.picAddValue5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAddVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove.ResumeLayout(False)
        CType(Me.navRemove, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navRemove.ResumeLayout(False)
        CType(Me.pageRemove1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove1.ResumeLayout(False)
        Me.pageRemove1.PerformLayout()
        CType(Me.cmbRemoveVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove2.ResumeLayout(False)
        Me.pageRemove2.PerformLayout()
        CType(Me.cmbRemoveVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove3.ResumeLayout(False)
        Me.pageRemove3.PerformLayout()
        CType(Me.cmbRemoveVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove4.ResumeLayout(False)
        Me.pageRemove4.PerformLayout()
        CType(Me.cmbRemoveVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageRemove5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageRemove5.ResumeLayout(False)
        Me.pageRemove5.PerformLayout()
        CType(Me.cmbRemoveVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRemoveVar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageInteractive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageInteractive.ResumeLayout(False)
        Me.pageInteractive.PerformLayout()
        CType(Me.cmbInteractiveVariable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pageSendFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pageSendFile.ResumeLayout(False)
        Me.pageSendFile.PerformLayout()
        CType(Me.picJobticket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

End Class
