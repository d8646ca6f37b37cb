Partial Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Friend WithEvents KryptonLabel29 As ComponentFactory.Krypton.Toolkit.KryptonLabel

    ''' <summary>
    ''' The dialog's layout: the database pages (their captions are what slot 1 of the setup data
    ''' holds), the query, the firing rule and the timeouts, with OK, Cancel and Test below.
    ''' </summary>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.KryptonPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.KryptonGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.cmdOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.cmdTest = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.picIcon = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.sbStatus = New System.Windows.Forms.StatusStrip()
        Me.txtStatusInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.navMain = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageDatabase = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageQuery = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageTrigger = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageOptions = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.navDatabase = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.pageDatabaseODBC = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageDatabaseOLEDB = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageDatabaseSQLserver = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageDatabaseOracle = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageDatabaseMYSQL = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageDatabaseMDB = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageText = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageXML = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pageSharePoint = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.pagePreset = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonNavigator1 = New ComponentFactory.Krypton.Navigator.KryptonNavigator()
        Me.navQuery = New ComponentFactory.Krypton.Navigator.KryptonPage()
        Me.KryptonHeader1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.KryptonHeader2 = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.rtQuery = New ActiproSoftware.SyntaxEditor.SyntaxEditor()
        Me.picQuery = New System.Windows.Forms.PictureBox()
        Me.panelNumrec = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.panelColdata = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.panelPreset = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.grSharePointList = New System.Windows.Forms.DataGridView()
        Me.ColTitleDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColGUIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataSet1 = New System.Data.DataSet()
        Me.tblRows = New System.Data.DataTable("tblRows")
        Me.DataColumn1 = New System.Data.DataColumn("Title")
        Me.DataColumn2 = New System.Data.DataColumn("GUID")
        Me.SuspendLayout()

        Me.ClientSize = New System.Drawing.Size(560, 470)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmTriggerSetup"
        Me.Text = "Query trigger"
        Me.KryptonPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Controls.Add(Me.KryptonPanel)

        ' header: icons
        Me.KryptonGroup1.SetBounds(0, 0, 560, 52)
        Me.KryptonPanel.Controls.Add(Me.KryptonGroup1)
        Me.PictureBox2.Image = My.Resources.trigger_query_48
        Me.PictureBox2.SetBounds(8, 2, 48, 48)
        Me.picIcon.Image = My.Resources.trigger_query_32xp
        Me.picIcon.SetBounds(504, 10, 32, 32)
        Me.PictureBox1.Image = My.Resources.trigger_query_16xp
        Me.PictureBox1.SetBounds(64, 18, 16, 16)
        Me.KryptonGroup1.Controls.AddRange(New System.Windows.Forms.Control() {Me.PictureBox2, Me.picIcon, Me.PictureBox1})

        ' the pages
        Me.navMain.SetBounds(8, 58, 544, 340)
        Me.KryptonPanel.Controls.Add(Me.navMain)
        AddPage(Me.navMain, Me.pageDatabase, "Database")
        AddPage(Me.navMain, Me.pageQuery, "Query")
        AddPage(Me.navMain, Me.pageTrigger, "Trigger")
        AddPage(Me.navMain, Me.pageOptions, "Options")

        Me.navDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pageDatabase.Controls.Add(Me.navDatabase)
        AddPage(Me.navDatabase, Me.pageDatabaseODBC, "ODBC")
        AddPage(Me.navDatabase, Me.pageDatabaseOLEDB, "OLEDB")
        AddPage(Me.navDatabase, Me.pageDatabaseSQLserver, "SQLserver")
        AddPage(Me.navDatabase, Me.pageDatabaseOracle, "Oracle")
        AddPage(Me.navDatabase, Me.pageDatabaseMYSQL, "MySQL")
        AddPage(Me.navDatabase, Me.pageDatabaseMDB, "MDB")
        AddPage(Me.navDatabase, Me.pageText, "Text")
        AddPage(Me.navDatabase, Me.pageXML, "XML")
        AddPage(Me.navDatabase, Me.pageSharePoint, "sharepoint")
        AddPage(Me.navDatabase, Me.pagePreset, "Preset")

        ' ODBC
        Me.cmbDSN = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        AddRow(Me.pageDatabaseODBC, 10, Me.KryptonLabel1, "Driver / DSN", Me.picODBCdsn, Me.cmbDSN)
        AddRow(Me.pageDatabaseODBC, 40, Me.KryptonLabel2, "Username", Me.picODBCusername, Me.txtODBCusername)
        AddRow(Me.pageDatabaseODBC, 70, Me.KryptonLabel3, "Password", Me.picODBCpassword, Me.txtODBCpassword)
        AddRow(Me.pageDatabaseODBC, 100, Me.KryptonLabel4, "Database", Me.picODBCdatabase, Me.txtODBCdatabase)
        Me.txtODBCpassword.UseSystemPasswordChar = True

        ' OLE DB
        AddRow(Me.pageDatabaseOLEDB, 10, Me.KryptonLabel25, "Connection string", Me.picOLEDBconnectstring, Me.txtOLEDBconnectstring)
        Me.KryptonLabel26 = NewLabel(Me.pageDatabaseOLEDB, 10, 40, "")

        ' SQL Server
        AddRow(Me.pageDatabaseSQLserver, 10, Me.KryptonLabel7, "Server", Me.picSQLserver, Me.txtSQLserver)
        AddRow(Me.pageDatabaseSQLserver, 40, Me.KryptonLabel6, "Catalog", Me.picSQLcatalog, Me.txtSQLcatalog)
        AddRow(Me.pageDatabaseSQLserver, 70, Me.lblSQLusername, "Username", Me.picSQLusername, Me.txtSQLusername)
        AddRow(Me.pageDatabaseSQLserver, 100, Me.lblSQLpassword, "Password", Me.picSQLpassword, Me.txtSQLpassword)
        Me.txtSQLpassword.UseSystemPasswordChar = True
        Me.chkSQLserverUseLogon = NewCheck(Me.pageDatabaseSQLserver, 130, "Use the logon identity")
        Me.chkSQLserverPersist = NewCheck(Me.pageDatabaseSQLserver, 155, "Persist security info")

        ' Oracle
        AddRow(Me.pageDatabaseOracle, 10, Me.KryptonLabel12, "Data source", Me.picOracleDatasource, Me.txtOracleDatasource)
        AddRow(Me.pageDatabaseOracle, 40, Me.lblOracleUsername, "Username", Me.picOracleUsername, Me.txtOracleUsername)
        AddRow(Me.pageDatabaseOracle, 70, Me.lblOraclePassword, "Password", Me.picOraclePassword, Me.txtOraclePassword)
        Me.txtOraclePassword.UseSystemPasswordChar = True
        Me.chkMicrosoftOracleODBC = NewCheck(Me.pageDatabaseOracle, 100, "Microsoft Oracle provider")
        Me.chkOracleTrusted = NewCheck(Me.pageDatabaseOracle, 125, "Trusted connection")

        ' MySQL
        AddRow(Me.pageDatabaseMYSQL, 10, Me.KryptonLabel24, "Server", Me.picMysqlServer, Me.txtMysqlServer)
        AddRow(Me.pageDatabaseMYSQL, 40, Me.KryptonLabel22, "Database", Me.picMysqlDatabase, Me.txtMysqlDatabase)
        AddRow(Me.pageDatabaseMYSQL, 70, Me.KryptonLabel11, "Username", Me.picMysqlUsername, Me.txtMysqlUsername)
        AddRow(Me.pageDatabaseMYSQL, 100, Me.KryptonLabel9, "Password", Me.picMysqlPassword, Me.txtMysqlPassword)
        Me.txtMysqlPassword.UseSystemPasswordChar = True

        ' Access
        AddRow(Me.pageDatabaseMDB, 10, Me.KryptonLabel10, "Database file", Me.picMDB, Me.txtMDB)
        Me.cmdBrowseMDB = NewButton(Me.pageDatabaseMDB, 40, "Browse...")

        ' text files
        AddRow(Me.pageText, 10, Me.lblSchemaFolder, "Schema folder", Me.picSchemaFolder, Me.txtSchemaFolder)
        Me.KryptonLabel5 = NewLabel(Me.pageText, 10, 40, "Table")
        Me.cmbTextSchemaEntry = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.cmbTextSchemaEntry.SetBounds(155, 40, 300, 21)
        Me.pageText.Controls.Add(Me.cmbTextSchemaEntry)
        Me.cmdBrowseTextfile = NewButton(Me.pageText, 70, "Browse...")
        Me.cmdSchemaProperties = NewButton(Me.pageText, 100, "Schema...")

        ' XML
        AddRow(Me.pageXML, 10, Me.KryptonLabel8, "XML file", Me.picXML, Me.txtXMLfile)
        Me.cmdBrowseXML = NewButton(Me.pageXML, 40, "Browse...")
        Me.chkXMLhorizontal = NewCheck(Me.pageXML, 70, "Horizontal output")

        ' SharePoint
        AddRow(Me.pageSharePoint, 10, Me.KryptonLabel27, "Server", Me.picSharePointServer, Me.txtSharePointServer)
        Me.cmdRetrieveSharePointLists = NewButton(Me.pageSharePoint, 40, "Lists...")
        Me.optSharePointReadOnly = NewOption(Me.pageSharePoint, 10, 70, "Read only")
        Me.optSharePointWrite = NewOption(Me.pageSharePoint, 130, 70, "Write")
        Me.optSharePointReadUpdateDelete = NewOption(Me.pageSharePoint, 250, 70, "Read, update, delete")
        Me.KryptonLabel28 = NewLabel(Me.pageSharePoint, 10, 100, "Lists")
        Me.tblRows.Columns.AddRange(New System.Data.DataColumn() {Me.DataColumn1, Me.DataColumn2})
        Me.DataSet1.Tables.Add(Me.tblRows)
        Me.ColTitleDataGridViewTextBoxColumn.DataPropertyName = "Title"
        Me.ColTitleDataGridViewTextBoxColumn.HeaderText = "Title"
        Me.ColGUIDDataGridViewTextBoxColumn.DataPropertyName = "GUID"
        Me.ColGUIDDataGridViewTextBoxColumn.HeaderText = "GUID"
        Me.grSharePointList.AutoGenerateColumns = False
        Me.grSharePointList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColTitleDataGridViewTextBoxColumn, Me.ColGUIDDataGridViewTextBoxColumn})
        Me.grSharePointList.DataSource = Me.tblRows
        Me.grSharePointList.SetBounds(155, 100, 300, 100)
        Me.pageSharePoint.Controls.Add(Me.grSharePointList)
        Me.KryptonLinkLabel1 = NewLink(Me.pageSharePoint, 210, "SharePoint connections")
        Me.KryptonLinkLabel2 = NewLink(Me.pageSharePoint, 235, "SQL queries on a SharePoint list")

        ' preset
        Me.cmbHandle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        AddRow(Me.pagePreset, 10, Me.KryptonLabel20, "Database preset", Me.picHandle, Me.cmbHandle)
        Me.panelPreset.SetBounds(155, 40, 300, 60)
        Me.panelPreset.Visible = False
        Me.pagePreset.Controls.Add(Me.panelPreset)
        Me.KryptonLabel21 = NewLabel(Me.panelPreset, 0, 0, "Description")
        Me.lblDescription = NewLabel(Me.panelPreset, 100, 0, "")
        Me.KryptonLabel23 = NewLabel(Me.panelPreset, 0, 25, "Driver")
        Me.lblDriver = NewLabel(Me.panelPreset, 100, 25, "")

        ' query
        Me.KryptonNavigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pageQuery.Controls.Add(Me.KryptonNavigator1)
        AddPage(Me.KryptonNavigator1, Me.navQuery, "SQL")
        Me.KryptonHeader2.Text = "One query a line; a line ending in \ runs on"
        Me.KryptonHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.picQuery.Image = My.Resources.pin_green
        Me.picQuery.SetBounds(4, 30, 16, 16)
        Me.rtQuery.SetBounds(24, 30, 500, 250)
        Me.navQuery.Controls.AddRange(New System.Windows.Forms.Control() {Me.rtQuery, Me.picQuery, Me.KryptonHeader2})

        ' firing rule
        Me.KryptonHeader1.Text = "Fire when"
        Me.KryptonHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.pageTrigger.Controls.Add(Me.KryptonHeader1)
        Me.optNumrec = NewOption(Me.pageTrigger, 10, 30, "the number of records")
        Me.optColData = NewOption(Me.pageTrigger, 10, 130, "a column holds")
        Me.panelNumrec.SetBounds(30, 55, 480, 70)
        Me.pageTrigger.Controls.Add(Me.panelNumrec)
        Me.optEQ = NewOption(Me.panelNumrec, 0, 0, "equals")
        Me.optGE = NewOption(Me.panelNumrec, 120, 0, "is at least")
        Me.optLE = NewOption(Me.panelNumrec, 240, 0, "is at most")
        AddRow(Me.panelNumrec, 30, Me.KryptonLabel13, "Records", Me.picNumrec, Me.txtNumrec)
        Me.txtNumrec.Text = "1"
        Me.panelColdata.SetBounds(30, 155, 480, 100)
        Me.pageTrigger.Controls.Add(Me.panelColdata)
        AddRow(Me.panelColdata, 0, Me.KryptonLabel14, "Column", Me.picColName, Me.txtColName)
        AddRow(Me.panelColdata, 30, Me.KryptonLabel15, "Value", Me.picColData, Me.txtColData)
        Me.chkCheckAll = NewCheck(Me.panelColdata, 60, "in any record (else the first)")

        ' timeouts
        AddRow(Me.pageOptions, 10, Me.KryptonLabel16, "Connection timeout", Me.picConnectionTimeout, Me.txtConnectionTimeout)
        Me.txtConnectionTimeout.Text = "30"
        Me.KryptonLabel17 = NewLabel(Me.pageOptions, 460, 10, "seconds")
        AddRow(Me.pageOptions, 40, Me.KryptonLabel18, "Query timeout", Me.picQueryTimeout, Me.txtQueryTimeout)
        Me.txtQueryTimeout.Text = "300"
        Me.KryptonLabel19 = NewLabel(Me.pageOptions, 460, 40, "seconds")
        Me.KryptonLabel29 = NewLabel(Me.pageOptions, 10, 70, "")

        ' buttons and status
        Me.cmdTest.Name = "cmdTest"
        Me.cmdOk.Name = "cmdOk"
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdTest.Text = "Test"
        Me.cmdTest.SetBounds(8, 406, 90, 25)
        Me.cmdOk.Text = "OK"
        Me.cmdOk.SetBounds(366, 406, 90, 25)
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.SetBounds(462, 406, 90, 25)
        Me.KryptonPanel.Controls.AddRange(New System.Windows.Forms.Control() {Me.cmdTest, Me.cmdOk, Me.cmdCancel})
        Me.sbStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtStatusInfo, Me.ToolStripStatusLabel1})
        Me.txtStatusInfo.Spring = True
        Me.KryptonPanel.Controls.Add(Me.sbStatus)
        Me.AcceptButton = Me.cmdOk
        Me.CancelButton = Me.cmdCancel
        Me.ResumeLayout(False)
    End Sub

    Private Sub AddPage(ByVal navigator As ComponentFactory.Krypton.Navigator.KryptonNavigator, ByVal page As ComponentFactory.Krypton.Navigator.KryptonPage, ByVal caption As String)
        page.Text = caption
        page.TextTitle = caption
        navigator.Pages.Add(page)
    End Sub

    ''' <summary>One setting: caption, the picture that opens the context menu, and the input.</summary>
    Private Sub AddRow(ByVal parent As System.Windows.Forms.Control, ByVal y As Integer, ByRef label As ComponentFactory.Krypton.Toolkit.KryptonLabel, ByVal caption As String, ByRef picture As System.Windows.Forms.PictureBox, ByRef input As System.Windows.Forms.Control)
        label = NewLabel(parent, 10, y + 2, caption)
        picture = New System.Windows.Forms.PictureBox()
        picture.Image = My.Resources.pin_green
        picture.SetBounds(135, y + 2, 16, 16)
        If input Is Nothing Then input = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        input.SetBounds(155, y, 300, 21)
        parent.Controls.AddRange(New System.Windows.Forms.Control() {label, picture, input})
    End Sub

    Private Function NewLabel(ByVal parent As System.Windows.Forms.Control, ByVal x As Integer, ByVal y As Integer, ByVal caption As String) As ComponentFactory.Krypton.Toolkit.KryptonLabel
        NewLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        NewLabel.Text = caption
        NewLabel.SetBounds(x, y, 120, 20)
        parent.Controls.Add(NewLabel)
    End Function

    Private Function NewCheck(ByVal parent As System.Windows.Forms.Control, ByVal y As Integer, ByVal caption As String) As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        NewCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        NewCheck.Text = caption
        NewCheck.SetBounds(155, y, 300, 21)
        parent.Controls.Add(NewCheck)
    End Function

    Private Function NewOption(ByVal parent As System.Windows.Forms.Control, ByVal x As Integer, ByVal y As Integer, ByVal caption As String) As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        NewOption = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        NewOption.Text = caption
        NewOption.SetBounds(x, y, 200, 21)
        parent.Controls.Add(NewOption)
    End Function

    Private Function NewButton(ByVal parent As System.Windows.Forms.Control, ByVal y As Integer, ByVal caption As String) As ComponentFactory.Krypton.Toolkit.KryptonButton
        NewButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        NewButton.Text = caption
        NewButton.SetBounds(155, y, 90, 25)
        parent.Controls.Add(NewButton)
    End Function

    Private Function NewLink(ByVal parent As System.Windows.Forms.Control, ByVal y As Integer, ByVal caption As String) As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        NewLink = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        NewLink.Text = caption
        NewLink.SetBounds(155, y, 300, 20)
        parent.Controls.Add(NewLink)
    End Function

End Class
