Public Class frmDatabaseProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm
    ''' <summary>
    ''' The caller sets this before the form loads, and Load reads it without a check. SaveSettings
    ''' replaces it with a new object, so callers must read this field back after the dialog rather
    ''' than keep their own earlier reference.
    ''' </summary>
    Friend lDatabase As clsDBpreset
#Region " NOTES "
    '
    '
    ' form to CONFIG and MANAGE a single DATABASE PRESET :
    '
    '       -   as the preset gets CONFIGURED by user, it also TESTS and FREE the database connection.
    '           NOTE : the Connection should'nt be OPEN on a Preset.
    '
    '       -   the user may VERIFY the CONNECTION and/or EXPLORE the DB content (see frmDatabaseTest).
    '           NOTE : Each test subform requires a connection object, some values are FIXED by the
    '                   incoming hosting object, meaning the preset.
    '
#End Region

#Region " DRIVER ENUMARATION "
    ' ************************************************************
    '
    '               ENUMERATES ODBC DATA SOURCES :
    '
    '                   also assign the appropriate indexes on the cmb component.
    '
    ' ************************************************************
    Const SQL_SUCCESS As Integer = 0
    Const SQL_FETCH_NEXT As Integer = 1

    Private Declare Function SQLDataSources Lib "ODBC32.DLL" _
                            (ByVal henv As IntPtr, _
                             ByVal fDirection As Short, _
                             ByVal szDSN As String, _
                             ByVal cbDSNMax As Short, _
                             ByRef pcbDSN As Short, _
                             ByVal szDescription As String, _
                             ByVal cbDescriptionMax As Short, _
                             ByRef pcbDescription As Short) As Short

    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Short


    ''' <summary>
    ''' Fills cmbDSN with the data source names ODBC reports. If the environment cannot be
    ''' allocated, the combo is left empty and Load carries on.
    ''' </summary>
    Private Sub LoadDSN()

        Dim hEnv As IntPtr          'storage location for the environmental handle, from VB
        Dim rtn As Short            'Return code from functions, from VB
        Dim DSN As String           'Return parameter from ODBC, from VB
        Dim DSNLen As Short         'Return parameter from ODBC, from VB
        Dim Driver As String        'Return parameter from ODBC, from VB
        Dim DriverLen As Short      'Return parameter from ODBC, from VB


        '
        '       clear the combo
        cmbDSN.Items.Clear()

        '
        '       load system DSN's
        If SQLAllocEnv(hEnv) = -1 Then Return

        ' rtn starts at 0, so the first fetch always runs. The loop stops on any return other than
        ' SQL_SUCCESS, including the end-of-list code.
        While rtn = SQL_SUCCESS

            ' ODBC writes into these buffers in place, so each must hold at least the 1024
            ' characters passed as its maximum length.
            DSN = Space(1024)
            Driver = Space(1024)
            rtn = SQLDataSources(hEnv, SQL_FETCH_NEXT, DSN, 1024, DSNLen, Driver, 1024, DriverLen)

            DSN = DSN.Substring(0, DSNLen)
            Driver = Driver.Substring(0, DriverLen)

            If DSN <> Space(DSNLen) Then
                cmbDSN.Items.Add(DSN)
            End If

        End While

    End Sub

#End Region

    Private Sub frmDatabaseProperties_Load(ByVal sender As System.Object, _
                                           ByVal e As System.EventArgs) _
                                           Handles MyBase.Load
        '
        ' ----------------------------------------------------------------------
        ' LOAD THE CURRENT SELECTED DATABASE PRESET SETTINGS
        '   into SERVICE DISPLAY - display it to user and allow changes
        ' ----------------------------------------------------------------------
        '
        LoadDSN()
        With Me
            '
            ' --------------------------------
            'SET UP EDIT CONTROLS ACCORDING TO SELECTED CONNECTION PRESET
            '
            '  A-  replace modify only connection objects
            '
            If lDatabase.dbName = "INTERNAL" Or lDatabase.dbName = "PAIRING" Or lDatabase.dbName = "LOGGING" Then
                ' These three reserved handles keep their name and description read-only; only
                ' their connection settings can be changed.
                .txtHandle.Enabled = False
                .txtDescription.Enabled = False
            Else
                .txtHandle.Enabled = True
                .txtDescription.Enabled = True
            End If

            .txtHandle.Text = lDatabase.dbName
            .txtDescription.Text = lDatabase.dbDescription
            .txtQueryTimeout.Text = lDatabase.dbQueryTimeout.ToString
            .txtConnectionTimeout.Text = lDatabase.dbConnectionTimeout.ToString

            '
            '  B- from database settings, set up database tabbed page and assign settings
            '
            Select Case lDatabase.dbDriver

                Case DatabaseDriver.dbOdbc

                    '
                    ' --------------------------------
                    'SWITCH ODBC DATABASE PROPERTIES ( ODBC - MS-ACCCESS - ORACLE-MS )
                    navDatabase.SelectedPage = pageDatabaseODBC
                    .cmbDSN.Text = lDatabase.dbDSN
                    .txtODBCusername.Text = lDatabase.dbUID
                    .txtODBCpassword.Text = lDatabase.dbPWD
                    .txtODBCdatabase.Text = lDatabase.dbDB

                Case DatabaseDriver.dbSQLserver

                    '
                    ' --------------------------------
                    'SWITCH SQL SERVER DATABASE PROPERTIES
                    navDatabase.SelectedPage = pageDatabaseSQLserver
                    .txtSQLserver.Text = lDatabase.dbServer
                    .txtSQLcatalog.Text = lDatabase.dbDB
                    .txtSQLusername.Text = lDatabase.dbUID
                    .txtSQLpassword.Text = lDatabase.dbPWD
                    ' CheckedChanged fires only when the value changes. The designer starts this
                    ' box checked with the credential fields disabled, so the fields match the box
                    ' either way.
                    .chkSQLserverUseLogon.Checked = lDatabase.dbUseLogonIdentity
                    .chkSQLserverPersist.Checked = lDatabase.dbPersistSecurityInfo

                Case DatabaseDriver.dbOracle

                    '
                    ' --------------------------------
                    'SWITCH ORACLE DATABASE PROPERTIES
                    navDatabase.SelectedPage = pageDatabaseOracle
                    '
                    .txtOracleDatasource.Text = lDatabase.dbDB
                    .txtOracleUsername.Text = lDatabase.dbUID
                    .txtOraclePassword.Text = lDatabase.dbPWD
                    .chkMicrosoftOracleODBC.Checked = False
                    .chkOracleTrusted.Checked = lDatabase.dbTrustedConnection
                    '

                Case DatabaseDriver.dbmsOracle
                    '
                    ' --------------------------------
                    'SWITCH ORACLE DATABASE PROPERTIES
                    navDatabase.SelectedPage = pageDatabaseOracle
                    '
                    .txtOracleDatasource.Text = lDatabase.dbDB
                    .txtOracleUsername.Text = lDatabase.dbUID
                    .txtOraclePassword.Text = lDatabase.dbPWD
                    ' Both Oracle drivers share one page. This case leaves chkOracleTrusted as it
                    ' was, and SaveSettings tells the two drivers apart only by
                    ' chkMicrosoftOracleODBC.
                    .chkMicrosoftOracleODBC.Checked = True

                Case DatabaseDriver.dbAccess

                    '
                    ' --------------------------------
                    'SWITCH MS-ACCESS DATABASE PROPERTIES
                    navDatabase.SelectedPage = pageDatabaseMDB
                    .txtMDB.Text = lDatabase.dbMDB

            End Select

        End With

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles cmdCancel.Click
        '
        '   end dialog unsuccessfully
        '
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, _
                             ByVal e As System.EventArgs) _
                             Handles cmdOk.Click
        '
        '       g:
        '           -   perform basic checks
        '           -   save the current database settings
        '
        If Not IsNumeric(txtConnectionTimeout.Text) Or Not IsNumeric(txtQueryTimeout.Text) Then
            MessageBox.Show("Please enter the timeouts as numbers", "Invalid input", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        SaveSettings()
        ' If SaveSettings throws, this line is not reached and the dialog stays open.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' Builds a fresh clsDBpreset from the controls. Only the selected page's fields are filled;
    ''' the others keep whatever clsDBpreset starts with. cmdTest calls this too, so lDatabase
    ''' already holds the form's values after any test.
    ''' </summary>
    Private Sub SaveSettings()

        Dim DatabaseType As String = Nothing
        '
        '       instantiate a database preset
        lDatabase = New clsDBpreset()
        '
        '       - assign common settings
        lDatabase.dbName = txtHandle.Text
        lDatabase.dbDescription = txtDescription.Text
        ' OK and Test have checked that both are numbers. CInt rounds fractions to even, e.g. "2.5"
        ' gives 2 and "3.5" gives 4.
        lDatabase.dbConnectionTimeout = CInt(txtConnectionTimeout.Text)
        lDatabase.dbQueryTimeout = CInt(txtQueryTimeout.Text)
        '
        '       - on DATABASE TYPE assign database settings
        '
        '           NOTE : current classes are based on parameters. the idea behind is to externalize
        '                   all parameters ( list to come ) to allow application configuration. SO every
        '                  connections settings to be externally stored somewhere. outside the apps.
        '
        DatabaseType = navDatabase.SelectedPage.Text.ToUpper
        Select Case DatabaseType

            Case "ODBC"
                lDatabase.dbDriver = DatabaseDriver.dbOdbc
                lDatabase.dbDSN = cmbDSN.Text
                lDatabase.dbUID = txtODBCusername.Text
                lDatabase.dbPWD = txtODBCpassword.Text
                lDatabase.dbDB = txtODBCdatabase.Text

            Case "SQLSERVER"
                lDatabase.dbDriver = DatabaseDriver.dbSQLserver
                lDatabase.dbServer = txtSQLserver.Text
                lDatabase.dbDB = txtSQLcatalog.Text
                lDatabase.dbUID = txtSQLusername.Text
                lDatabase.dbPWD = txtSQLpassword.Text
                lDatabase.dbUseLogonIdentity = chkSQLserverUseLogon.Checked
                lDatabase.dbPersistSecurityInfo = chkSQLserverPersist.Checked

            Case "ORACLE"
                lDatabase.dbDriver = DatabaseDriver.dbOracle
                lDatabase.dbDB = txtOracleDatasource.Text
                lDatabase.dbUID = txtOracleUsername.Text
                lDatabase.dbPWD = txtOraclePassword.Text
                lDatabase.dbTrustedConnection = chkOracleTrusted.Checked
                ' The Microsoft driver replaces the OLE DB one only after the shared fields are
                ' set, so both variants store the same source, user and password.
                If chkMicrosoftOracleODBC.Checked Then lDatabase.dbDriver = DatabaseDriver.dbmsOracle

            Case "MS-ACCESS"
                lDatabase.dbDriver = DatabaseDriver.dbAccess
                lDatabase.dbMDB = txtMDB.Text

        End Select

    End Sub

    Private Sub chkSQLserverUseLogon_CheckedChanged(ByVal sender As System.Object, _
                                                    ByVal e As System.EventArgs) _
                                                    Handles chkSQLserverUseLogon.CheckedChanged

        ' A trusted connection uses the Windows logon, so the username and password are disabled
        ' while it is checked. Their text is still saved.
        txtSQLusername.Enabled = (Not chkSQLserverUseLogon.Checked)
        lblSQLusername.Enabled = (Not chkSQLserverUseLogon.Checked)
        txtSQLpassword.Enabled = (Not chkSQLserverUseLogon.Checked)
        lblSQLpassword.Enabled = (Not chkSQLserverUseLogon.Checked)

    End Sub

    Private Sub cmdBrowseMDB_Click(ByVal sender As System.Object, _
                                   ByVal e As System.EventArgs) _
                                   Handles cmdBrowseMDB.Click

        With OpenFileDialog
            '
            ' DETERMINE THE CURRENT SELECTION FROM TEXTBOX CONTENT
            If (txtMDB.Text <> "") And (txtMDB.Text.Contains("<") = False) Then
                ' Text containing "<" is skipped because Path.GetDirectoryName throws
                ' ArgumentException on that character under .NET Framework.
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtMDB.Text)
                .FileName = System.IO.Path.GetFileName(txtMDB.Text)
            End If
            .Filter = "MS-Access files (*.mdb)|*.mdb|All files (*.*)|*.*"
            '
            '   process fileselection
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                '
                '   assign database path to textbox
                txtMDB.Text = .FileName
                '
            End If
        End With

    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles cmdTest.Click

        ' **********************************************************************************
        '
        '   g: instantiates a test connection class and assign testconnection properties
        '       then display it to form user.
        '
        ' *******************************************************************************
        If Not IsNumeric(txtConnectionTimeout.Text) Or Not IsNumeric(txtQueryTimeout.Text) Then
            MessageBox.Show("Please enter the timeouts as numbers", "Invalid input", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        sbInfo.Text = "Testing connection, please wait..."
        ' The UI thread stays busy until the test form opens, so the strip is repainted now to
        ' show the message.
        StatusStrip1.Refresh()
        '
        SaveSettings()
        '
        '       instantiate database test object and assign connecttion properties
        Select Case lDatabase.dbDriver

            Case DatabaseDriver.dbOdbc
                lTest = New DatabaseODBC()
                lTest.DataSource = lDatabase.dbDSN
                lTest.Username = lDatabase.dbUID
                lTest.Password = lDatabase.dbPWD
                lTest.Database = lDatabase.dbDB

            Case DatabaseDriver.dbSQLserver
                lTest = New DatabaseSQLSERVER()
                lTest.Server = lDatabase.dbServer
                lTest.Username = lDatabase.dbUID
                lTest.Password = lDatabase.dbPWD
                lTest.Database = lDatabase.dbDB
                lTest.UseLogonIdentity = lDatabase.dbUseLogonIdentity
                lTest.PersisSecurityInfo = lDatabase.dbPersistSecurityInfo

            Case DatabaseDriver.dbmsOracle
                lTest = New DatabaseORACLEmicrosoft()
                lTest.DataSource = lDatabase.dbDB
                lTest.Username = lDatabase.dbUID
                lTest.Password = lDatabase.dbPWD

            Case DatabaseDriver.dbOracle
                lTest = New DatabaseORACLEoledb()
                lTest.DataSource = lDatabase.dbDB
                lTest.Username = lDatabase.dbUID
                lTest.Password = lDatabase.dbPWD
                lTest.TrustedConnection = lDatabase.dbTrustedConnection

            Case DatabaseDriver.dbAccess
                lTest = New DatabaseACCESS()
                lTest.Database = lDatabase.dbMDB

        End Select

        ' The timeouts are set after the Case so that they apply to every driver type.
        lTest.ConnectionTimeout = lDatabase.dbConnectionTimeout
        lTest.QueryTimeout = lDatabase.dbQueryTimeout
        '
        '       display test form
        '
        frmDatabaseTest.Dispose()
        frmDatabaseTest.ShowDialog()
        '
        '       dispose refrernece
        lTest = Nothing
        '
        Me.Cursor = Cursors.Default
        sbInfo.Text = ""

    End Sub

    Private Sub chkOracleTrusted_CheckedChanged(ByVal sender As System.Object, _
                                                ByVal e As System.EventArgs) _
                                                Handles chkOracleTrusted.CheckedChanged


        ' Same rule as the SQL Server page: a trusted connection disables the credentials, but
        ' they are still saved.
        txtOracleUsername.Enabled = (Not chkOracleTrusted.Checked)
        lblOracleUsername.Enabled = (Not chkOracleTrusted.Checked)
        txtOraclePassword.Enabled = (Not chkOracleTrusted.Checked)
        lblOraclePassword.Enabled = (Not chkOracleTrusted.Checked)

    End Sub

End Class
