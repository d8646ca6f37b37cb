<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommandOutlookReceiveMail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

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
        Me.components = New System.ComponentModel.Container
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picDirectory = New System.Windows.Forms.PictureBox
        Me.txtDirectory = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmdBrowseDir = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.chkSave2File = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picMessageFilename = New System.Windows.Forms.PictureBox
        Me.txtMessageBodyFilename = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonNavigator4 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage4 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.chkFetchUnreadOnly = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkCreateSubdir = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkSaveAttachments = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkMarkAsRead = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkAutoDelete = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.chkEmptyDeletedItems = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage1 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.optDefaultInbox = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.optFolder = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.txtInboxFolder = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.cmdBrowseFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KryptonLabel8 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picProfile = New System.Windows.Forms.PictureBox
        Me.cmbOutlookProfile = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.chkWait4Outlook = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.KryptonLabel9 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picTimeout = New System.Windows.Forms.PictureBox
        Me.txtTimeout = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.lblSec = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.KryptonNavigator2 = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage2 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSenderName = New System.Windows.Forms.PictureBox
        Me.txtFilterSenderName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picAddress = New System.Windows.Forms.PictureBox
        Me.txtFilterSenderAddress = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel5 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picSubject = New System.Windows.Forms.PictureBox
        Me.txtFilterSubject = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel6 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.chkEnableForward = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.navForward = New ComponentFactory.Krypton.Navigator.KryptonNavigator
        Me.KryptonPage3 = New ComponentFactory.Krypton.Navigator.KryptonPage
        Me.KryptonLabel7 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.picRecipients = New System.Windows.Forms.PictureBox
        Me.txtForwardRecipients = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.picIcon = New System.Windows.Forms.PictureBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.KryptonPanel.SuspendLayout()
        Me.KryptonGroup1.Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'KryptonPanel
        '
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonPanel.Name = "KryptonPanel"
        Me.KryptonPanel.Size = New System.Drawing.Size(600, 470)
        '
        'KryptonGroup1
        '
        Me.KryptonGroup1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.KryptonGroup1.Name = "KryptonGroup1"
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtDirectory)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdBrowseDir)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkSave2File)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picMessageFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.txtMessageBodyFilename)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator4)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonNavigator2)
        Me.KryptonGroup1.Panel.Controls.Add(Me.KryptonLabel6)
        Me.KryptonGroup1.Panel.Controls.Add(Me.chkEnableForward)
        Me.KryptonGroup1.Panel.Controls.Add(Me.navForward)
        Me.KryptonGroup1.Panel.Controls.Add(Me.PictureBox1)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdCancel)
        Me.KryptonGroup1.Panel.Controls.Add(Me.cmdOk)
        Me.KryptonGroup1.Panel.Controls.Add(Me.picIcon)
        Me.KryptonGroup1.Size = New System.Drawing.Size(600, 470)
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(10, 10)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel1.TabIndex = 100
        Me.KryptonLabel1.Values.Text = "Directory:"
        '
        'picDirectory
        '
        Me.picDirectory.BackColor = System.Drawing.Color.Transparent
        Me.picDirectory.Image = My.Resources.Resources.pin_blue
        Me.picDirectory.Location = New System.Drawing.Point(100, 12)
        Me.picDirectory.Name = "picDirectory"
        Me.picDirectory.Size = New System.Drawing.Size(16, 16)
        Me.picDirectory.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picDirectory.TabStop = False
        '
        'txtDirectory
        '
        Me.txtDirectory.Location = New System.Drawing.Point(120, 10)
        Me.txtDirectory.Name = "txtDirectory"
        Me.txtDirectory.Size = New System.Drawing.Size(135, 20)
        Me.txtDirectory.TabIndex = 101
        '
        'cmdBrowseDir
        '
        Me.cmdBrowseDir.Location = New System.Drawing.Point(260, 8)
        Me.cmdBrowseDir.Name = "cmdBrowseDir"
        Me.cmdBrowseDir.Size = New System.Drawing.Size(30, 24)
        Me.cmdBrowseDir.TabIndex = 102
        Me.cmdBrowseDir.Values.Text = "..."
        '
        'chkSave2File
        '
        Me.chkSave2File.Location = New System.Drawing.Point(10, 38)
        Me.chkSave2File.Name = "chkSave2File"
        Me.chkSave2File.Size = New System.Drawing.Size(200, 20)
        Me.chkSave2File.TabIndex = 103
        Me.chkSave2File.Values.Text = "Save each mail to a text file"
        '
        'KryptonLabel2
        '
        Me.KryptonLabel2.Location = New System.Drawing.Point(10, 64)
        Me.KryptonLabel2.Name = "KryptonLabel2"
        Me.KryptonLabel2.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel2.TabIndex = 104
        Me.KryptonLabel2.Values.Text = "File name:"
        '
        'picMessageFilename
        '
        Me.picMessageFilename.BackColor = System.Drawing.Color.Transparent
        Me.picMessageFilename.Image = My.Resources.Resources.pin_blue
        Me.picMessageFilename.Location = New System.Drawing.Point(100, 66)
        Me.picMessageFilename.Name = "picMessageFilename"
        Me.picMessageFilename.Size = New System.Drawing.Size(16, 16)
        Me.picMessageFilename.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picMessageFilename.TabStop = False
        '
        'txtMessageBodyFilename
        '
        Me.txtMessageBodyFilename.Location = New System.Drawing.Point(120, 64)
        Me.txtMessageBodyFilename.Name = "txtMessageBodyFilename"
        Me.txtMessageBodyFilename.Size = New System.Drawing.Size(170, 20)
        Me.txtMessageBodyFilename.TabIndex = 105
        '
        'KryptonNavigator4
        '
        Me.KryptonNavigator4.Location = New System.Drawing.Point(10, 95)
        Me.KryptonNavigator4.Name = "KryptonNavigator4"
        Me.KryptonNavigator4.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage4})
        Me.KryptonNavigator4.Size = New System.Drawing.Size(280, 200)
        '
        'KryptonPage4
        '
        Me.KryptonPage4.Controls.Add(Me.chkFetchUnreadOnly)
        Me.KryptonPage4.Controls.Add(Me.chkCreateSubdir)
        Me.KryptonPage4.Controls.Add(Me.chkSaveAttachments)
        Me.KryptonPage4.Controls.Add(Me.chkMarkAsRead)
        Me.KryptonPage4.Controls.Add(Me.chkAutoDelete)
        Me.KryptonPage4.Controls.Add(Me.chkEmptyDeletedItems)
        Me.KryptonPage4.Name = "KryptonPage4"
        Me.KryptonPage4.Size = New System.Drawing.Size(276, 174)
        Me.KryptonPage4.Text = "Options"
        '
        'chkFetchUnreadOnly
        '
        Me.chkFetchUnreadOnly.Location = New System.Drawing.Point(8, 8)
        Me.chkFetchUnreadOnly.Name = "chkFetchUnreadOnly"
        Me.chkFetchUnreadOnly.Size = New System.Drawing.Size(250, 20)
        Me.chkFetchUnreadOnly.TabIndex = 106
        Me.chkFetchUnreadOnly.Values.Text = "Unread mails only"
        '
        'chkCreateSubdir
        '
        Me.chkCreateSubdir.Location = New System.Drawing.Point(8, 34)
        Me.chkCreateSubdir.Name = "chkCreateSubdir"
        Me.chkCreateSubdir.Size = New System.Drawing.Size(250, 20)
        Me.chkCreateSubdir.TabIndex = 107
        Me.chkCreateSubdir.Values.Text = "A subdirectory for each mail"
        '
        'chkSaveAttachments
        '
        Me.chkSaveAttachments.Location = New System.Drawing.Point(8, 60)
        Me.chkSaveAttachments.Name = "chkSaveAttachments"
        Me.chkSaveAttachments.Size = New System.Drawing.Size(250, 20)
        Me.chkSaveAttachments.TabIndex = 108
        Me.chkSaveAttachments.Values.Text = "Save attachments"
        '
        'chkMarkAsRead
        '
        Me.chkMarkAsRead.Location = New System.Drawing.Point(8, 86)
        Me.chkMarkAsRead.Name = "chkMarkAsRead"
        Me.chkMarkAsRead.Size = New System.Drawing.Size(250, 20)
        Me.chkMarkAsRead.TabIndex = 109
        Me.chkMarkAsRead.Values.Text = "Mark as read"
        '
        'chkAutoDelete
        '
        Me.chkAutoDelete.Location = New System.Drawing.Point(8, 112)
        Me.chkAutoDelete.Name = "chkAutoDelete"
        Me.chkAutoDelete.Size = New System.Drawing.Size(250, 20)
        Me.chkAutoDelete.TabIndex = 110
        Me.chkAutoDelete.Values.Text = "Delete the mail"
        '
        'chkEmptyDeletedItems
        '
        Me.chkEmptyDeletedItems.Location = New System.Drawing.Point(8, 138)
        Me.chkEmptyDeletedItems.Name = "chkEmptyDeletedItems"
        Me.chkEmptyDeletedItems.Size = New System.Drawing.Size(250, 20)
        Me.chkEmptyDeletedItems.TabIndex = 111
        Me.chkEmptyDeletedItems.Values.Text = "Empty Deleted Items"
        '
        'KryptonNavigator1
        '
        Me.KryptonNavigator1.Location = New System.Drawing.Point(300, 10)
        Me.KryptonNavigator1.Name = "KryptonNavigator1"
        Me.KryptonNavigator1.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage1})
        Me.KryptonNavigator1.Size = New System.Drawing.Size(290, 150)
        '
        'KryptonPage1
        '
        Me.KryptonPage1.Controls.Add(Me.optDefaultInbox)
        Me.KryptonPage1.Controls.Add(Me.optFolder)
        Me.KryptonPage1.Controls.Add(Me.txtInboxFolder)
        Me.KryptonPage1.Controls.Add(Me.cmdBrowseFolder)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel8)
        Me.KryptonPage1.Controls.Add(Me.picProfile)
        Me.KryptonPage1.Controls.Add(Me.cmbOutlookProfile)
        Me.KryptonPage1.Controls.Add(Me.chkWait4Outlook)
        Me.KryptonPage1.Controls.Add(Me.KryptonLabel9)
        Me.KryptonPage1.Controls.Add(Me.picTimeout)
        Me.KryptonPage1.Controls.Add(Me.txtTimeout)
        Me.KryptonPage1.Controls.Add(Me.lblSec)
        Me.KryptonPage1.Name = "KryptonPage1"
        Me.KryptonPage1.Size = New System.Drawing.Size(286, 124)
        Me.KryptonPage1.Text = "Mailbox"
        '
        'optDefaultInbox
        '
        Me.optDefaultInbox.Location = New System.Drawing.Point(8, 8)
        Me.optDefaultInbox.Name = "optDefaultInbox"
        Me.optDefaultInbox.Size = New System.Drawing.Size(120, 20)
        Me.optDefaultInbox.TabIndex = 112
        Me.optDefaultInbox.Values.Text = "Default inbox"
        Me.optDefaultInbox.Checked = True
        '
        'optFolder
        '
        Me.optFolder.Location = New System.Drawing.Point(8, 34)
        Me.optFolder.Name = "optFolder"
        Me.optFolder.Size = New System.Drawing.Size(70, 20)
        Me.optFolder.TabIndex = 113
        Me.optFolder.Values.Text = "Folder:"
        '
        'txtInboxFolder
        '
        Me.txtInboxFolder.Location = New System.Drawing.Point(80, 34)
        Me.txtInboxFolder.Name = "txtInboxFolder"
        Me.txtInboxFolder.Size = New System.Drawing.Size(160, 20)
        Me.txtInboxFolder.TabIndex = 114
        Me.txtInboxFolder.Enabled = False
        '
        'cmdBrowseFolder
        '
        Me.cmdBrowseFolder.Location = New System.Drawing.Point(245, 32)
        Me.cmdBrowseFolder.Name = "cmdBrowseFolder"
        Me.cmdBrowseFolder.Size = New System.Drawing.Size(30, 24)
        Me.cmdBrowseFolder.TabIndex = 115
        Me.cmdBrowseFolder.Values.Text = "..."
        Me.cmdBrowseFolder.Enabled = False
        '
        'KryptonLabel8
        '
        Me.KryptonLabel8.Location = New System.Drawing.Point(8, 62)
        Me.KryptonLabel8.Name = "KryptonLabel8"
        Me.KryptonLabel8.Size = New System.Drawing.Size(60, 20)
        Me.KryptonLabel8.TabIndex = 116
        Me.KryptonLabel8.Values.Text = "Profile:"
        '
        'picProfile
        '
        Me.picProfile.BackColor = System.Drawing.Color.Transparent
        Me.picProfile.Image = My.Resources.Resources.pin_blue
        Me.picProfile.Location = New System.Drawing.Point(60, 64)
        Me.picProfile.Name = "picProfile"
        Me.picProfile.Size = New System.Drawing.Size(16, 16)
        Me.picProfile.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picProfile.TabStop = False
        '
        'cmbOutlookProfile
        '
        Me.cmbOutlookProfile.Location = New System.Drawing.Point(80, 62)
        Me.cmbOutlookProfile.Name = "cmbOutlookProfile"
        Me.cmbOutlookProfile.Size = New System.Drawing.Size(195, 21)
        Me.cmbOutlookProfile.TabIndex = 117
        '
        'chkWait4Outlook
        '
        Me.chkWait4Outlook.Location = New System.Drawing.Point(8, 92)
        Me.chkWait4Outlook.Name = "chkWait4Outlook"
        Me.chkWait4Outlook.Size = New System.Drawing.Size(120, 20)
        Me.chkWait4Outlook.TabIndex = 118
        Me.chkWait4Outlook.Values.Text = "Wait for Outlook"
        '
        'KryptonLabel9
        '
        Me.KryptonLabel9.Location = New System.Drawing.Point(130, 92)
        Me.KryptonLabel9.Name = "KryptonLabel9"
        Me.KryptonLabel9.Size = New System.Drawing.Size(55, 20)
        Me.KryptonLabel9.TabIndex = 119
        Me.KryptonLabel9.Values.Text = "Timeout:"
        '
        'picTimeout
        '
        Me.picTimeout.BackColor = System.Drawing.Color.Transparent
        Me.picTimeout.Image = My.Resources.Resources.pin_blue
        Me.picTimeout.Location = New System.Drawing.Point(185, 94)
        Me.picTimeout.Name = "picTimeout"
        Me.picTimeout.Size = New System.Drawing.Size(16, 16)
        Me.picTimeout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picTimeout.TabStop = False
        Me.picTimeout.Enabled = False
        '
        'txtTimeout
        '
        Me.txtTimeout.Location = New System.Drawing.Point(205, 92)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(40, 20)
        Me.txtTimeout.TabIndex = 120
        Me.txtTimeout.Enabled = False
        '
        'lblSec
        '
        Me.lblSec.Location = New System.Drawing.Point(248, 92)
        Me.lblSec.Name = "lblSec"
        Me.lblSec.Size = New System.Drawing.Size(30, 20)
        Me.lblSec.TabIndex = 121
        Me.lblSec.Values.Text = "sec"
        Me.lblSec.Enabled = False
        '
        'KryptonNavigator2
        '
        Me.KryptonNavigator2.Location = New System.Drawing.Point(300, 170)
        Me.KryptonNavigator2.Name = "KryptonNavigator2"
        Me.KryptonNavigator2.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage2})
        Me.KryptonNavigator2.Size = New System.Drawing.Size(290, 125)
        '
        'KryptonPage2
        '
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel3)
        Me.KryptonPage2.Controls.Add(Me.picSenderName)
        Me.KryptonPage2.Controls.Add(Me.txtFilterSenderName)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel4)
        Me.KryptonPage2.Controls.Add(Me.picAddress)
        Me.KryptonPage2.Controls.Add(Me.txtFilterSenderAddress)
        Me.KryptonPage2.Controls.Add(Me.KryptonLabel5)
        Me.KryptonPage2.Controls.Add(Me.picSubject)
        Me.KryptonPage2.Controls.Add(Me.txtFilterSubject)
        Me.KryptonPage2.Name = "KryptonPage2"
        Me.KryptonPage2.Size = New System.Drawing.Size(286, 99)
        Me.KryptonPage2.Text = "Filter"
        '
        'KryptonLabel3
        '
        Me.KryptonLabel3.Location = New System.Drawing.Point(8, 8)
        Me.KryptonLabel3.Name = "KryptonLabel3"
        Me.KryptonLabel3.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel3.TabIndex = 122
        Me.KryptonLabel3.Values.Text = "Sender name:"
        '
        'picSenderName
        '
        Me.picSenderName.BackColor = System.Drawing.Color.Transparent
        Me.picSenderName.Image = My.Resources.Resources.pin_blue
        Me.picSenderName.Location = New System.Drawing.Point(110, 10)
        Me.picSenderName.Name = "picSenderName"
        Me.picSenderName.Size = New System.Drawing.Size(16, 16)
        Me.picSenderName.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSenderName.TabStop = False
        '
        'txtFilterSenderName
        '
        Me.txtFilterSenderName.Location = New System.Drawing.Point(130, 8)
        Me.txtFilterSenderName.Name = "txtFilterSenderName"
        Me.txtFilterSenderName.Size = New System.Drawing.Size(145, 20)
        Me.txtFilterSenderName.TabIndex = 123
        '
        'KryptonLabel4
        '
        Me.KryptonLabel4.Location = New System.Drawing.Point(8, 36)
        Me.KryptonLabel4.Name = "KryptonLabel4"
        Me.KryptonLabel4.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel4.TabIndex = 124
        Me.KryptonLabel4.Values.Text = "Sender address:"
        '
        'picAddress
        '
        Me.picAddress.BackColor = System.Drawing.Color.Transparent
        Me.picAddress.Image = My.Resources.Resources.pin_blue
        Me.picAddress.Location = New System.Drawing.Point(110, 38)
        Me.picAddress.Name = "picAddress"
        Me.picAddress.Size = New System.Drawing.Size(16, 16)
        Me.picAddress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picAddress.TabStop = False
        '
        'txtFilterSenderAddress
        '
        Me.txtFilterSenderAddress.Location = New System.Drawing.Point(130, 36)
        Me.txtFilterSenderAddress.Name = "txtFilterSenderAddress"
        Me.txtFilterSenderAddress.Size = New System.Drawing.Size(145, 20)
        Me.txtFilterSenderAddress.TabIndex = 125
        '
        'KryptonLabel5
        '
        Me.KryptonLabel5.Location = New System.Drawing.Point(8, 64)
        Me.KryptonLabel5.Name = "KryptonLabel5"
        Me.KryptonLabel5.Size = New System.Drawing.Size(100, 20)
        Me.KryptonLabel5.TabIndex = 126
        Me.KryptonLabel5.Values.Text = "Subject:"
        '
        'picSubject
        '
        Me.picSubject.BackColor = System.Drawing.Color.Transparent
        Me.picSubject.Image = My.Resources.Resources.pin_blue
        Me.picSubject.Location = New System.Drawing.Point(110, 66)
        Me.picSubject.Name = "picSubject"
        Me.picSubject.Size = New System.Drawing.Size(16, 16)
        Me.picSubject.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picSubject.TabStop = False
        '
        'txtFilterSubject
        '
        Me.txtFilterSubject.Location = New System.Drawing.Point(130, 64)
        Me.txtFilterSubject.Name = "txtFilterSubject"
        Me.txtFilterSubject.Size = New System.Drawing.Size(145, 20)
        Me.txtFilterSubject.TabIndex = 127
        '
        'KryptonLabel6
        '
        Me.KryptonLabel6.Location = New System.Drawing.Point(10, 305)
        Me.KryptonLabel6.Name = "KryptonLabel6"
        Me.KryptonLabel6.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel6.TabIndex = 128
        Me.KryptonLabel6.Values.Text = "Forward:"
        '
        'chkEnableForward
        '
        Me.chkEnableForward.Location = New System.Drawing.Point(100, 305)
        Me.chkEnableForward.Name = "chkEnableForward"
        Me.chkEnableForward.Size = New System.Drawing.Size(200, 20)
        Me.chkEnableForward.TabIndex = 129
        Me.chkEnableForward.Values.Text = "Forward each mail"
        '
        'navForward
        '
        Me.navForward.Location = New System.Drawing.Point(10, 330)
        Me.navForward.Name = "navForward"
        Me.navForward.Pages.AddRange(New ComponentFactory.Krypton.Navigator.KryptonPage() {Me.KryptonPage3})
        Me.navForward.Size = New System.Drawing.Size(580, 85)
        Me.navForward.Enabled = False
        '
        'KryptonPage3
        '
        Me.KryptonPage3.Controls.Add(Me.KryptonLabel7)
        Me.KryptonPage3.Controls.Add(Me.picRecipients)
        Me.KryptonPage3.Controls.Add(Me.txtForwardRecipients)
        Me.KryptonPage3.Name = "KryptonPage3"
        Me.KryptonPage3.Size = New System.Drawing.Size(576, 59)
        Me.KryptonPage3.Text = "Forward"
        '
        'KryptonLabel7
        '
        Me.KryptonLabel7.Location = New System.Drawing.Point(8, 8)
        Me.KryptonLabel7.Name = "KryptonLabel7"
        Me.KryptonLabel7.Size = New System.Drawing.Size(80, 20)
        Me.KryptonLabel7.TabIndex = 130
        Me.KryptonLabel7.Values.Text = "Recipients:"
        '
        'picRecipients
        '
        Me.picRecipients.BackColor = System.Drawing.Color.Transparent
        Me.picRecipients.Image = My.Resources.Resources.pin_blue
        Me.picRecipients.Location = New System.Drawing.Point(90, 10)
        Me.picRecipients.Name = "picRecipients"
        Me.picRecipients.Size = New System.Drawing.Size(16, 16)
        Me.picRecipients.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picRecipients.TabStop = False
        '
        'txtForwardRecipients
        '
        Me.txtForwardRecipients.Location = New System.Drawing.Point(110, 8)
        Me.txtForwardRecipients.Name = "txtForwardRecipients"
        Me.txtForwardRecipients.Size = New System.Drawing.Size(455, 20)
        Me.txtForwardRecipients.TabIndex = 131
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.is_OutlookReceiveMail
        Me.PictureBox1.Location = New System.Drawing.Point(47, 425)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(488, 432)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(100, 25)
        Me.cmdCancel.TabIndex = 132
        Me.cmdCancel.Values.Text = "Cancel"
        '
        'cmdOk
        '
        Me.cmdOk.Location = New System.Drawing.Point(46, 432)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(436, 25)
        Me.cmdOk.TabIndex = 133
        Me.cmdOk.Values.Text = "OK"
        '
        'picIcon
        '
        Me.picIcon.BackColor = System.Drawing.Color.Transparent
        Me.picIcon.Image = My.Resources.Resources.il_OutlookReceiveMail
        Me.picIcon.Location = New System.Drawing.Point(9, 425)
        Me.picIcon.Name = "picIcon"
        Me.picIcon.Size = New System.Drawing.Size(32, 32)
        Me.picIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picIcon.TabStop = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'frmCommandOutlookReceiveMail
        '
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 470)
        Me.Controls.Add(Me.KryptonPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmCommandOutlookReceiveMail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outlook Receive Mail"
        Me.KryptonGroup1.Panel.ResumeLayout(False)
        Me.KryptonPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents KryptonPanel As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Friend WithEvents KryptonGroup1 As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmdCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents cmdOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents picIcon As System.Windows.Forms.PictureBox
    Friend WithEvents cmdBrowseDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtDirectory As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picDirectory As System.Windows.Forms.PictureBox
    Friend WithEvents chkSave2File As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtMessageBodyFilename As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picMessageFilename As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonNavigator4 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage4 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents navForward As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage3 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator2 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage2 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents KryptonNavigator1 As ComponentFactory.Krypton.Navigator.KryptonNavigator
    Friend WithEvents KryptonPage1 As ComponentFactory.Krypton.Navigator.KryptonPage
    Friend WithEvents chkCreateSubdir As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkFetchUnreadOnly As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel5 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSubject As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSubject As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSenderAddress As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picAddress As System.Windows.Forms.PictureBox
    Friend WithEvents KryptonLabel3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtFilterSenderName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picSenderName As System.Windows.Forms.PictureBox
    Friend WithEvents chkEmptyDeletedItems As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkMarkAsRead As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkAutoDelete As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents chkSaveAttachments As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel6 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents chkEnableForward As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel7 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtForwardRecipients As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picRecipients As System.Windows.Forms.PictureBox
    Friend WithEvents optFolder As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents optDefaultInbox As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents cmdBrowseFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents txtInboxFolder As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents KryptonLabel8 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents cmbOutlookProfile As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents picProfile As System.Windows.Forms.PictureBox
    Friend WithEvents lblSec As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents txtTimeout As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents picTimeout As System.Windows.Forms.PictureBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents chkWait4Outlook As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents KryptonLabel9 As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Private lSelectOutlookFolders As Object
    Private lOutlookFolders As Object
End Class
