' Lists the tables of an ODBC or SQL Server source for two table pickers and handles the controls
' around them: cmbTable is filled from the page selected in KryptonNavigator1, and cmbTable2 from
' the page selected in navDBsql. Each browse handler reads that page's connection fields into a
' late-bound connection object, calls connect, and copies the table_name of each metadata row
' whose type is TABLE. The other handlers support the connection pages: the picture boxes focus a
' text box and open the shared gCMmain menu, and the trusted-logon check boxes switch off the
' credential controls.
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Partial Public Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmdBrowseTables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseTables.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            cmbTable.Items.Clear()
            ' Declared As Object so that either connection class can be driven through the same
            ' member names, resolved at run time; if the page caption matches neither case, it
            ' stays a plain Object and the first member access throws, landing in the Catch.
            Dim database As Object
            database = New Object
            Dim dtTables As DataTable
            Dim a As Integer
            ' The caption is uppercased before comparison, so a page titled "Sql Server" still
            ' selects the second case.
            Select Case KryptonNavigator1.SelectedPage.Text.ToUpper
                Case "ODBC"
                    database = New DatabaseODBCexport
                    database.datasource = cmbDSN.Text
                    database.username = txtODBCusername.Text
                    database.password = txtODBCpassword.Text
                    database.def_catalog = txtODBCdatabase.Text
                Case "SQL SERVER"
                    database = New DatabaseSQLSERVERexport
                    database.Server = txtSQLserver.Text
                    database.username = txtSQLusername.Text
                    ' The password text box control itself, not its Text, is handed to decrypt.
                    database.password = decrypt(txtSQLpassword)
                    database.Database = txtSQLcatalog.Text
                    database.TrustedConnection = chkSQLserverUseLogon.Checked
                    database.PersistSecurityInfo = chkSQLserverPersist.Checked
            End Select
            ' Set before connect is called, and tabledata is only read after a successful connect.
            database.Tables = True
            If database.connect() Then
                dtTables = database.tabledata
                For a = 0 To dtTables.Rows.Count - 1
                    ' An exact, case-sensitive match: a row whose type reads "table" in lowercase
                    ' is not added.
                    If dtTables.Rows(a)("type").ToString = "TABLE" Then
                        cmbTable.Items.Add(dtTables.Rows(a)("table_name").ToString)
                    End If
                Next
                ' Disconnect is reached only on the successful branch; a failed connect skips it
                ' and shows errordescription instead, leaving the combo empty.
                database.Disconnect()
            Else
                MessageBox.Show(CStr(database.errordescription), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            database = Nothing
            ' Preselects the first table found; with zero tables the combo's existing text is left
            ' as it was.
            If cmbTable.Items.Count > 0 Then cmbTable.Text = cmbTable.Items(0)

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset here as well, because an exception skips the reset at the end of
            ' the Try block.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as cmdBrowseTables_Click, but it reads the second set of connection fields and
    ''' fills cmbTable2 according to navDBsql's selected page.
    ''' </summary>
    Private Sub cmdBrowseTable2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseTable2.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            cmbTable2.Items.Clear()
            Dim database As New Object
            Dim dtTables As DataTable
            Dim a As Integer
            Select Case navDBsql.SelectedPage.Text.ToUpper
                Case "ODBC"
                    database = New DatabaseODBCexport
                    database.datasource = cmbDSN2.Text
                    database.username = txtUsername2.Text
                    database.password = txtPassword2.Text
                    database.def_catalog = txtDatabase2.Text
                Case "SQL SERVER"
                    database = New DatabaseSQLSERVERexport
                    database.Server = txtSQLexportServer.Text
                    database.username = txtSQLexportUsername.Text
                    database.password = decrypt(txtSQLexportPassword)
                    database.Database = txtSQLexportDatabase.Text
                    database.TrustedConnection = chkSQLexportTrusted.Checked
                    database.PersistSecurityInfo = chkSQLexportPersist.Checked
            End Select

            database.Tables = True
            ' This empty table is replaced by tabledata when connect succeeds; on failure it stays
            ' empty and is not read.
            dtTables = New DataTable
            If database.connect() Then
                dtTables = database.tabledata
                For a = 0 To dtTables.Rows.Count - 1
                    If dtTables.Rows(a)("type").ToString = "TABLE" Then
                        Me.cmbTable2.Items.Add(dtTables.Rows(a)("table_name").ToString)
                    End If
                Next
                database.Disconnect()
            Else
                MessageBox.Show(CStr(database.errordescription), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            database = Nothing
            If cmbTable2.Items.Count > 0 Then
                ' Preselects the first listed table only when at least one row passed the TABLE
                ' filter.
                Me.cmbTable2.Text = Me.cmbTable2.Items(0)
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Each picture-box handler first focuses its matching text box, then opens gCMmain at the
    ''' click point relative to the picture box, so the menu always appears with that field focused.
    ''' </summary>
    Private Sub picSQLserver_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLserver.MouseDown
        Me.txtSQLserver.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picSQLcatalog_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLcatalog.MouseDown
        txtSQLcatalog.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picSQLpassword_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLpassword.MouseDown
        txtSQLpassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picSQLusername_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLusername.MouseDown
        Me.txtSQLusername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picSQLexportDatabase_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportDatabase.MouseDown
        txtSQLexportDatabase.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picSQLexportPassword_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportPassword.MouseDown
        txtSQLexportPassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picSQLexportServer_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportServer.MouseDown
        txtSQLexportServer.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picSQLexportUsername_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportUsername.MouseDown
        txtSQLexportUsername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    ''' <summary>
    ''' When the logged-on Windows identity is used, the SQL username and password labels, picture
    ''' boxes and text boxes are disabled; unchecking enables all six again, and their contents are
    ''' kept either way.
    ''' </summary>
    Private Sub chkSQLserverUseLogon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSQLserverUseLogon.CheckedChanged

        lblSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
        picSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        picSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
        txtSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        txtSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
        lblSQLusername.Enabled = Not chkSQLserverUseLogon.Checked

    End Sub


    ''' <summary>
    ''' Export-side counterpart of chkSQLserverUseLogon_CheckedChanged: a trusted connection
    ''' disables the six username and password controls, and unchecking re-enables them.
    ''' </summary>
    Private Sub chkSQLexportTrusted_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkSQLexportTrusted.CheckedChanged
        lblSQLexportUsername.Enabled = Not chkSQLexportTrusted.Checked
        Me.picSQLexportUsername.Enabled = Not chkSQLexportTrusted.Checked

        Me.lblSQLexportPassword.Enabled = Not chkSQLexportTrusted.Checked
        picSQLexportPassword.Enabled = Not chkSQLexportTrusted.Checked
        txtSQLexportUsername.Enabled = Not chkSQLexportTrusted.Checked
        txtSQLexportPassword.Enabled = Not chkSQLexportTrusted.Checked
    End Sub

End Class
