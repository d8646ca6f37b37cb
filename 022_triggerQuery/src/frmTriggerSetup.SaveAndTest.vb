' Collects the trigger setup form's inputs into the shared gData array and runs a connection test
' with them through modQuery.TriggerQuery. LoadDSN fills the DSN combo from the ODBC driver
' manager's list of data sources, and SaveSettings writes each control into a fixed slot of gData,
' storing flags as "TRUE" or "FALSE" text. cmdTest_Click calls SaveSettings(True) right before
' TriggerQuery, so the test sees the form's current values. The picture MouseDown handlers focus
' the matching input and open gCMmain, and changes to cmbHandle call LoadPresetInfo to show the
' chosen preset's details.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports QueryADataset

Partial Public Class frmTriggerSetup
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Enumerates ODBC data source names by calling SQLDataSources with SQL_FETCH_NEXT until the
    ''' return code is no longer SQL_SUCCESS. RC starts at zero, which is the ODBC value of
    ''' SQL_SUCCESS, so the loop body runs at least once.
    ''' </summary>
    Private Sub LoadDSN()
        Dim Env As IntPtr
        Dim RC As Short
        Dim ServerName As String, ServerNameLen As Short, _
            DsnLen As Short, DsnDesc As String

        cmbDSN.Items.Clear()

        If SQLAllocEnv(Env) <> -1 Then
            Do While RC = SQL_SUCCESS
                ' The API writes into the string, so each call gets fresh 1024-character buffers
                ' that match the sizes passed to it.
                ServerName = Space(1024)
                DsnDesc = Space(1024)
                RC = SQLDataSources(Env, SQL_FETCH_NEXT, ServerName, 1024, ServerNameLen, DsnDesc, 1024, DsnLen)

                ' The returned lengths cut the padded buffers down to the real text.
                ServerName = ServerName.Substring(0, ServerNameLen)
                DsnDesc = DsnDesc.Substring(0, DsnLen)

                ' A name that is empty or all blanks is not added, so a call that returns no name
                ' leaves no blank entry in the list.
                If ServerName <> Space(ServerNameLen) Then
                    Me.cmbDSN.Items.Add(ServerName)
                End If
            Loop
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds gData so that each slot holds one setting, and the slot positions are what
    ''' TriggerQuery receives. Passing True leaves the password marker off, as the connection test
    ''' needs.
    ''' </summary>
    Private Sub SaveSettings(Optional ByVal bNoPWIDENT As Boolean = False)

        ' ReDim without Preserve drops the old contents, so every one of the 40 slots (0 to 39) is
        ' written fresh on each call.
        ReDim gData(39)

        gData(0) = gTriggerName

        ' Stores the caption of the selected database page, not its index.
        gData(1) = navDatabase.SelectedPage.Text
        gData(2) = cmbDSN.Text
        gData(3) = txtODBCusername.Text
        gData(4) = txtODBCpassword.Text
        ' The PWIDENT marker is added to the saved passwords in slots 4, 9 and 14, and only when
        ' bNoPWIDENT is False. The connection test passes True, so it sends the passwords without
        ' the marker.
        If bNoPWIDENT = False Then
            gData(4) &= PWIDENT
        End If

        gData(5) = txtODBCdatabase.Text
        gData(6) = txtSQLserver.Text

        gData(7) = txtSQLcatalog.Text

        gData(8) = txtSQLusername.Text
        gData(9) = txtSQLpassword.Text
        If bNoPWIDENT = False Then
            gData(9) &= PWIDENT
        End If

        If chkSQLserverUseLogon.Checked Then
            gData(10) = "TRUE"
        Else
            gData(10) = "FALSE"
        End If

        If chkSQLserverPersist.Checked Then
            gData(11) = "TRUE"
        Else
            gData(11) = "FALSE"
        End If

        gData(12) = txtOracleDatasource.Text
        gData(13) = txtOracleUsername.Text

        gData(14) = txtOraclePassword.Text
        If bNoPWIDENT = False Then
            gData(14) &= PWIDENT
        End If

        If chkMicrosoftOracleODBC.Checked Then
            gData(15) = "TRUE"
        Else
            gData(15) = "FALSE"
        End If

        gData(16) = txtMDB.Text
        ' Each line break of the query is stored as Chr(165), so the query stays on one line.
        gData(17) = Replace(rtQuery.Text, vbCrLf, Chr(165))

        ' TRUE selects the record-count test, which uses slots 19 and 20, while slots 21 to 23
        ' hold the column-data test settings.
        If optNumrec.Checked Then
            gData(18) = "TRUE"
        Else
            gData(18) = "FALSE"
        End If

        ' If neither EQ nor GE is checked, the comparison falls through to LESSTHAN.
        If optEQ.Checked Then
            gData(19) = "EQUAL"
        ElseIf optGE.Checked Then
            gData(19) = "GREATERTHAN"
        Else
            gData(19) = "LESSTHAN"
        End If

        gData(20) = txtNumrec.Text
        gData(21) = txtColName.Text
        gData(22) = txtColData.Text
        If chkCheckAll.Checked Then
            gData(23) = "TRUE"
        Else
            gData(23) = "FALSE"
        End If

        gData(24) = txtConnectionTimeout.Text
        gData(25) = txtQueryTimeout.Text
        gData(26) = cmbHandle.Text
        If chkOracleTrusted.Checked Then
            gData(27) = "TRUE"
        Else
            gData(27) = "FALSE"
        End If

        gData(28) = cmbTextSchemaEntry.Text

        gData(29) = Me.txtSchemaFolder.Text
        gData(30) = txtXMLfile.Text

        gData(31) = txtMysqlServer.Text
        gData(32) = txtMysqlDatabase.Text
        gData(33) = Me.txtMysqlUsername.Text
        ' Unlike slots 4, 9 and 14, the MySQL password gets no PWIDENT marker, whatever bNoPWIDENT
        ' is.
        gData(34) = txtMysqlPassword.Text

        ' Every PWIDENT occurrence is removed from the OLE DB connection string before it is
        ' stored.
        gData(35) = Replace(txtOLEDBconnectstring.Text, PWIDENT, "")

        If chkXMLhorizontal.Checked Then
            gData(36) = "TRUE"
        Else
            gData(36) = "FALSE"
        End If

        gData(37) = Me.txtSharePointServer.Text

        Dim sSPPrimaryKeyFieldNames As String = ""
        'account for multiple primary key fields
        For Each r As DataRow In Me.tblRows.Rows
            ' Each row adds its first two columns with fixed separator words and a trailing
            ' delimiter. For example, rows (ID, 5) and (Code, A) give
            ' "ID,CustomSharePointFieldMapColumnNameKeyColumnValueSeparator,5,CustomSharePointFieldMapDelimiter,Code,CustomSharePointFieldMapColumnNameKeyColumnValueSeparator,A,CustomSharePointFieldMapDelimiter,".
            ' An empty table stores "".
            sSPPrimaryKeyFieldNames &= r.Item(0).ToString & ",CustomSharePointFieldMapColumnNameKeyColumnValueSeparator," & r.Item(1).ToString & ",CustomSharePointFieldMapDelimiter,"
        Next

        gData(38) = sSPPrimaryKeyFieldNames

        ' WRITE is stored both when the write option is checked and when neither option is
        ' checked.
        If optSharePointWrite.Checked Then
            gData(39) = "WRITE"
        ElseIf optSharePointReadOnly.Checked Then
            gData(39) = "READ ONLY"
        Else
            gData(39) = "WRITE"
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on a form shown modally closes it and returns Cancel to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub optNumrec_CheckedChanged(sender As Object, e As EventArgs) Handles optNumrec.CheckedChanged
        modCommon.FadeControls(Me.panelNumrec, True)

        modCommon.FadeControls(Me.panelColdata, False)

    End Sub

    ''' <summary>
    ''' Sets Enabled directly instead of going through modCommon.FadeControls as optNumrec does.
    ''' </summary>
    Private Sub optColData_CheckedChanged(sender As Object, e As EventArgs) Handles optColData.CheckedChanged
        Me.panelNumrec.Enabled = False
        Me.panelColdata.Enabled = True

    End Sub

    Private Sub picODBCdsn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.cmbDSN.Focus()
        ' Focusing the combo can select its text, so clearing the selection length removes that
        ' highlight before the menu opens.
        Me.cmbDSN.SelectionLength = 0
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picODBCusername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picODBCusername.MouseDown
        Me.txtODBCusername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picODBCpassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picODBCpassword.MouseDown
        Me.txtODBCpassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picODBCdatabase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picODBCdatabase.MouseDown
        Me.txtODBCdatabase.Focus()
        ' Positions the menu with PositionContextMenu instead of the raw click location that most
        ' handlers here use.
        gCMmain.Show(CType(sender, Control), _
                     PositionContextMenu(e))

    End Sub

    Private Sub picSQLserver_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtSQLserver.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picSQLusername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLusername.MouseDown
        Me.txtSQLusername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picSQLcatalog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtSQLcatalog.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picSQLpassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLpassword.MouseDown
        Me.txtSQLpassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picOracleDatasource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOracleDatasource.MouseDown
        Me.txtOracleDatasource.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picOracleUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtOracleUsername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picOraclePassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOraclePassword.MouseDown
        Me.txtOraclePassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picMDB_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMDB.MouseDown
        Me.txtMDB.Focus()
        gCMmain.Show(CType(sender, Control), _
             PositionContextMenu(e))

    End Sub

    Private Sub picNumrec_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtNumrec.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picColName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picColName.MouseDown
        Me.txtColName.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picColData_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picColData.MouseDown
        Me.txtColData.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    ''' <summary>
    ''' With the logon option checked, the SQL Server username and password label, picture and box
    ''' are all disabled, in step with the flag saved in slot 10.
    ''' </summary>
    Private Sub chkSQLserverUseLogon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSQLserverUseLogon.CheckedChanged
        Me.lblSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        Me.picSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        Me.txtSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        Me.lblSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
        Me.picSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
        Me.txtSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked

    End Sub

    Private Sub picConnectionTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picConnectionTimeout.MouseDown
        Me.txtConnectionTimeout.Focus()
        gCMmain.Show(CType(sender, Control), _
             PositionContextMenu(e))

    End Sub

    Private Sub picQueryTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQueryTimeout.MouseDown
        Me.txtQueryTimeout.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub cmdBrowseMDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseMDB.Click
        Dim fdOpen As OpenFileDialog = Me.OpenFileDialog

        ' A path containing "|" is not a valid file path, so it never reaches the Path calls and
        ' the dialog opens with no file name. An empty box also takes this branch.
        If Not Me.txtMDB.Text = "" And Not Me.txtMDB.Text.Contains("|") Then
            fdOpen.InitialDirectory = Path.GetDirectoryName(txtMDB.Text)
            fdOpen.FileName = Path.GetFileName(txtMDB.Text)
        Else
            fdOpen.FileName = ""
        End If

        ' The filter has two entries, and the mdb one comes first, so it is the default.
        fdOpen.Filter = _
            "Access 2000 Databases (mdb) |*.mdb|Access 2007/2010 Databases (accdb) |*.accdb"

        If fdOpen.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.txtMDB.Text = fdOpen.FileName
        End If

        fdOpen = Nothing

    End Sub

    Private Sub cmdTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTest.Click
        Dim bTest As Boolean

        Me.Cursor = Cursors.WaitCursor

        Me.txtStatusInfo.Text = "Testing database connection, please wait..."
        ' Repainting the status bar makes the wait message show before TriggerQuery blocks the UI
        ' thread.
        Me.sbStatus.Refresh()

        ' Passing True fills gData without the PWIDENT marker on the ODBC, SQL Server and Oracle
        ' passwords before the test runs.
        SaveSettings(True)

        bTest = CBool(modQuery.TriggerQuery(gData))

        Me.Cursor = Cursors.Default

        ' The result shows as "True" or "False" both in the status text and in the message box.
        Me.txtStatusInfo.Text = "Database connection " & bTest.ToString

        MessageBox.Show(bTest.ToString, "Connection Result", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub cmbHandle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        LoadPresetInfo()

    End Sub

    ''' <summary>
    ''' Searches gDatabasePresets for the first preset whose dbName equals the combo text, shows its
    ''' description and driver, and stops. If no preset matches, including an empty combo, the
    ''' preset panel is hidden.
    ''' </summary>
    Private Sub LoadPresetInfo()
        'If no saved preset selected, don't display info

        For Each p As clsDBpreset In gDatabasePresets
            If p.dbName = Me.cmbHandle.Text Then
                Me.lblDescription.Text = p.dbDescription
                Me.lblDriver.Text = p.dbDriver.ToString
                Me.panelPreset.Visible = True
                Exit Sub
            End If
        Next

        Me.panelPreset.Visible = False

    End Sub

    Private Sub cmbHandle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHandle.TextChanged
        ' TextChanged fires on typing as well as on selection, so the preset panel updates while
        ' the user types a name.
        LoadPresetInfo()

    End Sub

    ''' <summary>
    ''' This one opens the menu on a double-click, not on MouseDown, and clears the combo's
    ''' selection the same way the DSN handler does.
    ''' </summary>
    Private Sub picHandle_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHandle.MouseDoubleClick
        Me.cmbHandle.Focus()
        Me.cmbHandle.SelectionLength = 0
        gCMmain.Show(CType(sender, Control), e.Location)

    End Sub
End Class
