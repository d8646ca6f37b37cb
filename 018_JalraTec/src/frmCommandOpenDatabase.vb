''' <summary>
''' Edits the settings of one open-database command: a handle name, a description, timeouts, a
''' driver type and connection fields for ODBC, SQL Server, Oracle and Access. On load it fills the
''' handle list from gDatabasePresets and the DSN list from the ODBC driver manager, then restores
''' fields from the string array garrData. Choosing a handle that matches a preset copies that
''' preset into the form and locks the driver pages and options, while any other handle unlocks
''' them. On OK the fields are joined into gData with "]|[" between them, in the same 21-slot order
''' that loading reads from garrData.
''' </summary>
Public Class frmCommandOpenDatabase
    ''' <summary>
    ''' Shared context menu shown by every picture-box MouseDown handler; Load replaces this first
    ''' instance with the result of ContextPopupMenu().
    ''' </summary>
    Dim myPopup As New ContextMenuStrip

    ''' <summary>
    ''' ODBC driver manager call that writes one data source name and description per call into
    ''' caller-supplied string buffers, returning their actual lengths by reference.
    ''' </summary>
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As IntPtr, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short

    Const SQL_SUCCESS As Integer = 0
    Const SQL_FETCH_NEXT As Integer = 1

    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Short
    Private Declare Function SQLFreeEnv Lib "ODBC32.DLL" (ByVal env As IntPtr) As Short

    ''' <summary>
    ''' Clears the combo first, so calling this again does not duplicate entries.
    ''' </summary>
    Private Sub LoadDSN()
        ' Loads ODBC datasources into combo as DSN
        cmbDSN.Items.Clear()
        Dim sDSN As String, sDesc As String
        Dim nDSNLen As Short, nDescLen As Short
        Dim nReturn As Short
        Dim henv As IntPtr
        ' -1 is the ODBC error result; in that case the combo stays empty and no environment is
        ' freed.
        If Not (SQLAllocEnv(henv) = -1) Then
            ' nReturn starts at 0, so the loop runs at least once; it repeats while SQLDataSources
            ' returns 0 (SQL_SUCCESS) and stops on the first nonzero result.
            Do Until nReturn
                ' Buffers are refilled with 1024 spaces on each pass, matching the 1024 buffer
                ' sizes passed to the call.
                sDSN = Space(1024)
                sDesc = Space(1024)
                nReturn = SQLDataSources(henv, SQL_FETCH_NEXT, sDSN, 1024, nDSNLen, sDesc, 1024, nDescLen)
                ' Trims to the returned length; when a call returns length 0 the name becomes "",
                ' which equals Space(0), so nothing is added below, and names made only of spaces
                ' are skipped the same way.
                sDSN = sDSN.Substring(0, nDSNLen)
                sDesc = sDesc.Substring(0, nDescLen)
                If sDSN <> Space(nDSNLen) Then cmbDSN.Items.Add(sDSN)
            Loop
            SQLFreeEnv(henv)
        End If
    End Sub

    Private Sub frmCommandOpenDatabase_Load(sender As Object, e As EventArgs) Handles Me.Load
        With Me
            LoadDSN()

            '   Fill pre defined database handles
            .cmbHandle.Items.Clear()

            ' Preset names appear in the order gDatabasePresets enumerates them.
            For Each _dbPredef In gDatabasePresets
                .cmbHandle.Items.Add(_dbPredef.dbName)
            Next

            ' Setting the text raises cmbHandle_TextChanged, which runs SelectDatabase at once; if
            ' the name matches a preset, navDatabase is disabled, so the stored driver values
            ' below are skipped and the preset's values remain.
            If Not garrData(0) = "" Then cmbHandle.Text = garrData(0)

            ' garrData needs at least 21 entries, since slots 19 and 20 are read whatever this
            ' condition gives.
            If .navDatabase.Enabled = True Then
                .txtDescription.Text = garrData(1)
                .txtConnectionTimeout.Text = garrData(2)
                .txtQueryTimeout.Text = garrData(3)

                ' The driver keyword in slot 4 picks the page and the slots read; an unrecognised
                ' keyword leaves the page as it is and reads none of slots 5 to 18.
                Select Case garrData(4)
                    Case "ODBC"
                        navDatabase.SelectedPage = pageDatabaseODBC
                        .cmbDSN.Text = garrData(5)
                        .txtODBCusername.Text = garrData(6)
                        .txtODBCpassword.Text = garrData(7)
                        .txtODBCdatabase.Text = garrData(8)
                    Case "SQLSERVER"
                        navDatabase.SelectedPage = pageDatabaseSQLserver
                        .txtSQLserver.Text = garrData(9)
                        .txtSQLcatalog.Text = garrData(10)
                        .txtSQLusername.Text = garrData(11)
                        .txtSQLpassword.Text = garrData(12)
                        ' Empty flags leave the checkbox unchanged rather than passing "" to
                        ' CBool; cmdOk writes "1" or "0" in these slots.
                        If Not garrData(13) = "" Then
                            .chkSQLserverUseLogon.Checked = CBool(garrData(13))
                        End If
                        If Not garrData(14) = "" Then
                            .chkSQLserverPersist.Checked = CBool(garrData(14))
                        End If
                    Case "ORACLE"
                        navDatabase.SelectedPage = pageDatabaseOracle
                        .txtOracleDatasource.Text = garrData(15)
                        .txtOracleUsername.Text = garrData(16)
                        .txtOraclePassword.Text = garrData(17)
                        .chkMicrosoftOracleODBC.Checked = False
                    ' MSORACLE reads the same slots 15 to 17 as ORACLE and differs only in the
                    ' checkbox.
                    Case "MSORACLE"
                        navDatabase.SelectedPage = pageDatabaseOracle
                        .txtOracleDatasource.Text = garrData(15)
                        .txtOracleUsername.Text = garrData(16)
                        .txtOraclePassword.Text = garrData(17)
                        .chkMicrosoftOracleODBC.Checked = True
                    Case "MS-ACCESS"
                        navDatabase.SelectedPage = pageDatabaseMDB
                        .txtMDB.Text = garrData(18)
                End Select
            End If

            ' Line breaks were stored as "}|{" so multi-line text fits in one slot; this turns
            ' them back into line breaks.
            If Not garrData(19) = "" Then .txtOther.Text = Replace(garrData(19), "}|{", vbNewLine)
            If Not garrData(20) = "" Then .chkOracleTrusted.Checked = CBool(garrData(20))

            myPopup = ContextPopupMenu()


        End With

    End Sub

    ''' <summary>
    ''' Returns without setting DialogResult when the handle is empty, so the dialog stays open with
    ''' the error marker shown.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        If cmbHandle.Text = "" Then
            ErrorProvider1.SetError(cmbHandle, "Database Handle not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(cmbHandle, "")

        ' Every page's fields are written, not only the selected page's, so slot positions stay
        ' fixed; a SQL Server command still writes whatever the ODBC fields hold into slots 5 to
        ' 8.
        gData = cmbHandle.Text & "]|["

        gData = gData & txtDescription.Text & "]|["
        gData = gData & txtConnectionTimeout.Text & "]|["
        gData = gData & txtQueryTimeout.Text & "]|["

        ' The Oracle page serves two drivers, so the checkbox chooses MSORACLE or ORACLE; other
        ' pages store their uppercased caption, which Load compares with "ODBC", "SQLSERVER" and
        ' "MS-ACCESS".
        If navDatabase.SelectedPage.Text = "Oracle" Then
            If chkMicrosoftOracleODBC.Checked Then
                gData = gData & "MSORACLE]|["
            Else
                gData = gData & "ORACLE]|["
            End If
        Else
            gData = gData & navDatabase.SelectedPage.Text.ToUpper & "]|["
        End If

        '   ODBC Drivers
        gData = gData & cmbDSN.Text & "]|["
        gData = gData & txtODBCusername.Text & "]|["
        ' The literal suffix "_$PW$_" is appended to each of the three passwords, in slots 7, 12
        ' and 17.
        gData = gData & txtODBCpassword.Text & "_$PW$_]|["
        gData = gData & txtODBCdatabase.Text & "]|["

        '   SQL Server Native drivers
        gData = gData & txtSQLserver.Text & "]|["
        gData = gData & txtSQLcatalog.Text & "]|["
        gData = gData & txtSQLusername.Text & "]|["
        gData = gData & txtSQLpassword.Text & "_$PW$_]|["
        ' Flags are stored as "1" or "0"; CBool in Load turns "1" into True and "0" into False.
        If chkSQLserverUseLogon.Checked Then
            gData = gData & "1]|["
        Else
            gData = gData & "0]|["
        End If
        If chkSQLserverPersist.Checked Then
            gData = gData & "1]|["
        Else
            gData = gData & "0]|["
        End If

        ' Oracle Native Drivers
        gData = gData & txtOracleDatasource.Text & "]|["
        gData = gData & txtOracleUsername.Text & "]|["
        gData = gData & txtOraclePassword.Text & "_$PW$_]|["

        ' Ms-Access
        gData = gData & txtMDB.Text & "]|["

        ' Other
        gData = gData & Replace(txtOther.Text, vbNewLine, "}|{") & "]|["

        ' Last slot has no separator after it, giving 21 fields joined by 20 separators.
        If chkOracleTrusted.Checked Then
            gData = gData & "1"
        Else
            gData = gData & "0"
        End If

        ' Setting DialogResult closes the dialog when it is shown modally, and the caller reads
        ' gData.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Picking from the list also changes the text, so SelectDatabase can run twice here with the
    ''' same outcome.
    ''' </summary>
    Private Sub cmbHandle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHandle.SelectedIndexChanged
        SelectDatabase()
    End Sub

    Private Sub SelectDatabase()
        ' A result of Nothing means no preset matches the current text.
        Dim _ThisDB As clsDBpreset = GetPresetDatabase(cmbHandle.Text)
        With Me
            If Not _ThisDB Is Nothing Then
                .txtDescription.Text = _ThisDB.dbDescription
                .txtQueryTimeout.Text = _ThisDB.dbQueryTimeout.ToString
                .txtConnectionTimeout.Text = _ThisDB.dbConnectionTimeout.ToString
                Select Case _ThisDB.dbDriver
                    Case DatabaseDriver.dbOdbc
                        navDatabase.SelectedPage = pageDatabaseODBC
                        .cmbDSN.Text = _ThisDB.dbDSN
                        .txtODBCusername.Text = _ThisDB.dbUID
                        .txtODBCpassword.Text = _ThisDB.dbPWD
                        .txtODBCdatabase.Text = _ThisDB.dbDB
                    Case DatabaseDriver.dbSQLserver
                        navDatabase.SelectedPage = pageDatabaseSQLserver
                        .txtSQLserver.Text = _ThisDB.dbServer
                        .txtSQLcatalog.Text = _ThisDB.dbDB
                        .txtSQLusername.Text = _ThisDB.dbUID
                        .txtSQLpassword.Text = _ThisDB.dbPWD
                        .chkSQLserverUseLogon.Checked = _ThisDB.dbUseLogonIdentity
                        .chkSQLserverPersist.Checked = _ThisDB.dbPersistSecurityInfo
                    Case DatabaseDriver.dbOracle
                        navDatabase.SelectedPage = pageDatabaseOracle
                        .txtOracleDatasource.Text = _ThisDB.dbDB
                        .txtOracleUsername.Text = _ThisDB.dbUID
                        .txtOraclePassword.Text = _ThisDB.dbPWD
                        .chkMicrosoftOracleODBC.Checked = False
                    ' Only the MS Oracle preset sets the trusted checkbox; the plain Oracle case
                    ' leaves it as it was.
                    Case DatabaseDriver.dbmsOracle
                        navDatabase.SelectedPage = pageDatabaseOracle
                        .txtOracleDatasource.Text = _ThisDB.dbDB
                        .txtOracleUsername.Text = _ThisDB.dbUID
                        .txtOraclePassword.Text = _ThisDB.dbPWD
                        .chkMicrosoftOracleODBC.Checked = True
                        .chkOracleTrusted.Checked = _ThisDB.dbTrustedConnection
                    Case DatabaseDriver.dbAccess
                        navDatabase.SelectedPage = pageDatabaseMDB
                        .txtMDB.Text = _ThisDB.dbMDB
                End Select
                ' Locking stops preset values from being edited; Load reads navDatabase.Enabled to
                ' decide whether to restore saved values.
                .navDatabase.Enabled = False
                .panelOptions.Enabled = False
            Else
                ' An unmatched handle allows manual entry, and the fields keep whatever they last
                ' held.
                .navDatabase.Enabled = True
                .panelOptions.Enabled = True
            End If
        End With
    End Sub

    Private Sub chkSQLserverUseLogon_CheckedChanged(sender As Object, e As EventArgs) Handles chkSQLserverUseLogon.CheckedChanged
        ' Credentials are only disabled, not cleared, so cmdOk still writes their text.
        txtSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        txtSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
        picSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        picSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
    End Sub

    Private Sub cmbHandle_TextChanged(sender As Object, e As EventArgs) Handles cmbHandle.TextChanged
        SelectDatabase()
    End Sub

    Private Sub cmdBrowseMDB_Click(sender As Object, e As EventArgs) Handles cmdBrowseMDB.Click
        With OpenFileDialog
            ' Prefills the dialog only for a non-empty path without "<"; GetDirectoryName and
            ' GetFileName split the stored path into folder and file name.
            If Not txtMDB.Text = "" And Not txtMDB.Text.Contains("<") Then
                .InitialDirectory = IO.Path.GetDirectoryName(txtMDB.Text)
                .FileName = IO.Path.GetFileName(txtMDB.Text)
            End If
            .Filter = "MS-Access files (*.mdb)|*.mdb|All files (*.*)|*.*"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                txtMDB.Text = .FileName
            End If
        End With
    End Sub

#Region "PopupMenu"
    ''' <summary>
    ''' Each MouseDown handler focuses the field next to its picture and then shows the shared menu
    ''' at the click point, which is relative to the clicked picture passed as sender.
    ''' </summary>
    Private Sub picODBCdsn_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCdsn.MouseDown
        cmbDSN.Focus()
        ' For the combos, the selection is also collapsed so no text stays highlighted while the
        ' menu is open.
        cmbDSN.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picHandle_MouseDown(sender As Object, e As MouseEventArgs) Handles picHandle.MouseDown
        cmbHandle.Focus()
        cmbHandle.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picODBCusername_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCusername.MouseDown
        txtODBCusername.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picODBCpassword_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCpassword.MouseDown
        txtODBCpassword.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picODBCdatabase_MouseDown(sender As Object, e As MouseEventArgs) Handles picODBCdatabase.MouseDown
        txtODBCdatabase.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picSQLserver_MouseDown(sender As Object, e As MouseEventArgs) Handles picSQLserver.MouseDown
        txtSQLserver.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picSQLusername_MouseDown(sender As Object, e As MouseEventArgs) Handles picSQLusername.MouseDown
        txtSQLusername.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picSQLpassword_MouseDown(sender As Object, e As MouseEventArgs) Handles picSQLpassword.MouseDown
        txtSQLpassword.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picSQLdatabase_MouseDown(sender As Object, e As MouseEventArgs) Handles picSQLdatabase.MouseDown
        txtSQLcatalog.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOracleDatasource_MouseDown(sender As Object, e As MouseEventArgs) Handles picOracleDatasource.MouseDown
        txtOracleDatasource.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOracleUsername_MouseDown(sender As Object, e As MouseEventArgs) Handles picOracleUsername.MouseDown
        txtOracleUsername.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOraclePassword_MouseDown(sender As Object, e As MouseEventArgs) Handles picOraclePassword.MouseDown
        txtOraclePassword.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picMDB_MouseDown(sender As Object, e As MouseEventArgs) Handles picMDB.MouseDown
        txtMDB.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picConnectionTimeout_MouseDown(sender As Object, e As MouseEventArgs) Handles picConnectionTimeout.MouseDown
        txtConnectionTimeout.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picQueryTimeout_MouseDown(sender As Object, e As MouseEventArgs) Handles picQueryTimeout.MouseDown
        txtQueryTimeout.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picDescription_MouseDown(sender As Object, e As MouseEventArgs) Handles picDescription.MouseDown
        txtDescription.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picOther_MouseDown(sender As Object, e As MouseEventArgs) Handles picOther.MouseDown
        txtOther.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

#End Region

    ''' <summary>
    ''' A trusted Oracle connection greys out the username and password labels, pictures and fields;
    ''' their values remain and are still saved.
    ''' </summary>
    Private Sub chkOracleTrusted_CheckedChanged(sender As Object, e As EventArgs) Handles chkOracleTrusted.CheckedChanged
        lblOracleUsername.Enabled = Not chkOracleTrusted.Checked
        picOracleUsername.Enabled = Not chkOracleTrusted.Checked
        txtOracleUsername.Enabled = Not chkOracleTrusted.Checked
        lblOraclePassword.Enabled = Not chkOracleTrusted.Checked
        picOraclePassword.Enabled = Not chkOracleTrusted.Checked
        txtOraclePassword.Enabled = Not chkOracleTrusted.Checked
    End Sub
End Class
