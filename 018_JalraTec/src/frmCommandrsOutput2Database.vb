''' <summary>
''' Dialog that configures a step copying a command's output into a database table: it collects
''' source and destination handles, destination table, create or append mode, truncate flag,
''' record-number column and start value, and conversion table. Load fills the lists from
''' gDatabasePresets and gConversionTables and restores earlier values from garrData. OK packs the
''' choices back into gData in the same field order. The two Retrieve buttons call lOpenDatabase on
''' the destination handle, which leaves an open connection in the shared late-bound localDatabase.
''' They read its schema into the table or column list, then close it and set the field to Nothing.
''' </summary>
Public Class frmCommandrsOutput2Database

    ''' <summary>
    ''' Replaced in Load by ContextPopupMenu(). Every picture-box MouseDown handler shows this same
    ''' menu.
    ''' </summary>
    Dim myPopup As New ContextMenuStrip
    ''' <summary>
    ''' Declared As Object, so every member used on it is late-bound. That lets one field hold
    ''' whichever driver class lOpenDatabase creates.
    ''' </summary>
    Dim localDatabase As Object = New Object

    Private Sub frmCommandrsOutput2Database_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            Dim objDatabase As Object
            Dim objTable As String
            ' Every list is cleared before it is filled, so items are not duplicated. The
            ' destination-table and record-number lists get only text here; their items come from
            ' the Retrieve buttons.
            .cmbInputHandle.Items.Clear()
            .cmbOutputHandle.Items.Clear()
            .cmbDestinationTable.Items.Clear()
            .cmbRecnum.Items.Clear()
            For Each objDatabase In gDatabasePresets
                .cmbInputHandle.Items.Add(objDatabase.dbName)
                .cmbOutputHandle.Items.Add(objDatabase.dbName)
            Next
            .cmbConversionTable.Items.Clear()
            For Each objTable In gConversionTables
                .cmbConversionTable.Items.Add(objTable)
            Next
            ' Sets a default first, so the conversion table shows "[None]" unless garrData(7)
            ' holds a saved name.
            .cmbConversionTable.Text = "[None]"
            If garrData(0) <> "" Then .cmbInputHandle.Text = garrData(0)
            If garrData(1) <> "" Then .cmbOutputHandle.Text = garrData(1)
            If garrData(2) <> "" Then .cmbDestinationTable.Text = garrData(2)
            ' Only the exact value "APPEND" selects append. An empty or any other value falls back
            ' to create, which also leaves the truncate box disabled through
            ' optAppend_CheckedChanged.
            Select Case garrData(3)
                Case "APPEND"
                    .optAppend.Checked = True
                Case Else
                    .optCreate.Checked = True
            End Select
            ' garrData(4) is the "1" or "0" written by cmdOk_Click. VB converts it to Boolean, so
            ' "1" checks the box.
            If garrData(4) <> "" Then .chkTruncate.Checked = garrData(4)
            If garrData(5) <> "" Then .cmbRecnum.Text = garrData(5)
            If garrData(6) <> "" Then .txtRecnumStart.Text = garrData(6)
            If garrData(7) <> "" Then .cmbConversionTable.Text = garrData(7)
            myPopup = ContextPopupMenu()
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The checks run in field order and stop at the first empty field. A field that passes has
        ' its earlier error icon cleared.
        If cmbInputHandle.Text = "" Then
            ErrorProvider1.SetError(cmbInputHandle, "Source Handle not configured!")

            Exit Sub
        Else
            ErrorProvider1.SetError(cmbInputHandle, "")
        End If
        If cmbOutputHandle.Text = "" Then
            ErrorProvider1.SetError(cmbOutputHandle, "Destination Handle not configured!")

            Exit Sub
        Else
            ErrorProvider1.SetError(cmbOutputHandle, "")
        End If
        If cmbDestinationTable.Text = "" Then
            ErrorProvider1.SetError(cmbDestinationTable, "Destination Table not configured!")

            Exit Sub
        Else
            ErrorProvider1.SetError(cmbDestinationTable, "")
        End If
        ' Joins the eight fields with "]|[" in the order Load reads garrData(0) to (7). For
        ' example, "SRC]|[DST]|[Orders]|[CREATE]|[0]|[ID]|[1]|[[None]". The last field has no
        ' trailing separator.
        gData = cmbInputHandle.Text & "]|["
        gData = gData & cmbOutputHandle.Text & "]|["
        gData = gData & cmbDestinationTable.Text & "]|["
        If optCreate.Checked Then
            gData = gData & "CREATE]|["
        Else
            gData = gData & "APPEND]|["
        End If
        If chkTruncate.Checked Then
            gData = gData & "1]|["
        Else
            gData = gData & "0]|["
        End If
        gData = gData & cmbRecnum.Text & "]|["
        gData = gData & txtRecnumStart.Text & "]|["
        gData = gData & cmbConversionTable.Text
        ' On a form shown with ShowDialog, setting DialogResult closes it and returns OK to the
        ' caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Returns True only when the connection opens. Every other path runs on into the error label
    ''' and shows a message, and the function then returns its default False.
    ''' </summary>
    Private Function lOpenDatabase(ByVal strHandle As String) As Boolean
        'Purpose: Open a Database based on the handle name specified by the user
        On Error GoTo lOpenDatabase_Error

        Dim objDBpreset As clsDBpreset
        Dim strMsg As String = ""

        ' When no preset matches the handle, the driver block and the Open call are skipped, and
        ' control falls into the error label.
        objDBpreset = GetPresetDatabase(strHandle)
        If Not objDBpreset Is Nothing Then
            ' Each driver reads different preset fields. SQL Server takes server and database,
            ' ODBC takes a DSN, both Oracle drivers take dbDB as their data source, and Access
            ' takes only dbMDB, with no username or password. A driver value with no case leaves
            ' localDatabase unchanged.
            Select Case objDBpreset.dbDriver
                Case DatabaseDriver.dbOdbc
                    localDatabase = New DatabaseODBC
                    localDatabase.DataSource = objDBpreset.dbDSN
                    localDatabase.Username = objDBpreset.dbUID
                    localDatabase.Password = objDBpreset.dbPWD
                    localDatabase.ConnectionTimeout = objDBpreset.dbConnectionTimeout
                    localDatabase.QueryTimeout = objDBpreset.dbQueryTimeout

                Case DatabaseDriver.dbSQLserver
                    localDatabase = New DatabaseSQLSERVER
                    localDatabase.Server = objDBpreset.dbServer
                    localDatabase.Database = objDBpreset.dbDB
                    localDatabase.Username = objDBpreset.dbUID
                    localDatabase.Password = objDBpreset.dbPWD
                    localDatabase.UseLogonIdentity = objDBpreset.dbUseLogonIdentity
                    localDatabase.PersisSecurityInfo = objDBpreset.dbPersistSecurityInfo
                    localDatabase.ConnectionTimeout = objDBpreset.dbConnectionTimeout
                    localDatabase.QueryTimeout = objDBpreset.dbQueryTimeout

                Case DatabaseDriver.dbOracle
                    localDatabase = New DatabaseORACLEoledb
                    localDatabase.DataSource = objDBpreset.dbDB
                    localDatabase.Username = objDBpreset.dbUID
                    localDatabase.Password = objDBpreset.dbPWD
                    localDatabase.ConnectionTimeout = objDBpreset.dbConnectionTimeout
                    localDatabase.QueryTimeout = objDBpreset.dbQueryTimeout
                    localDatabase.TrustedConnection = objDBpreset.dbTrustedConnection

                Case DatabaseDriver.dbmsOracle
                    localDatabase = New DatabaseORACLEmicrosoft
                    localDatabase.DataSource = objDBpreset.dbDB
                    localDatabase.Username = objDBpreset.dbUID
                    localDatabase.Password = objDBpreset.dbPWD
                    localDatabase.ConnectionTimeout = objDBpreset.dbConnectionTimeout
                    localDatabase.QueryTimeout = objDBpreset.dbQueryTimeout

                Case DatabaseDriver.dbAccess
                    localDatabase = New DatabaseACCESS
                    localDatabase.Database = objDBpreset.dbMDB
                    localDatabase.ConnectionTimeout = objDBpreset.dbConnectionTimeout
                    localDatabase.QueryTimeout = objDBpreset.dbQueryTimeout

            End Select

            If localDatabase.Open = True Then
                Return True
            Else
                strMsg = localDatabase.ErrorMessage
            End If
        End If

' Reached by a runtime error or by plain fall-through. The driver's own ErrorMessage is used when
' there is one, otherwise Err.Description.
lOpenDatabase_Error:

        If strMsg = "" Then strMsg = Err.Description
        MessageBox.Show(strMsg, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Function

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub optAppend_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAppend.CheckedChanged
        ' Truncate applies only in append mode. Checking create unchecks this option and disables
        ' the box.
        chkTruncate.Enabled = optAppend.Checked
    End Sub

    Private Sub cmbOutputHandle_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutputHandle.SelectedIndexChanged
        ' Both Retrieve buttons depend only on the destination handle, so they are enabled only
        ' while it names a valid preset.
        cmdRetrieveTables.Enabled = isValidDBpreset(cmbOutputHandle.Text)
        cmdRetrieveColumns.Enabled = isValidDBpreset(cmbOutputHandle.Text)
    End Sub

    Private Sub cmbOutputHandle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOutputHandle.TextChanged
        ' Repeats the check for text typed into the box, since SelectedIndexChanged fires only for
        ' picks from the list.
        cmdRetrieveTables.Enabled = isValidDBpreset(cmbOutputHandle.Text)
        cmdRetrieveColumns.Enabled = isValidDBpreset(cmbOutputHandle.Text)
    End Sub

    Private Sub cmdRetrieveTables_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRetrieveTables.Click
        With Me
            Dim tblSchemaTables As DataTable
            Dim iLoop As Integer
            ' The list is cleared before the connection attempt, so a failed open leaves it empty.
            .cmbDestinationTable.Items.Clear()
            If lOpenDatabase(.cmbOutputHandle.Text) = True Then
                tblSchemaTables = localDatabase.SchemaTables
                For iLoop = 0 To tblSchemaTables.Rows.Count - 1
                    ' Only schema rows whose TABLE_TYPE is exactly "TABLE" are listed, so views
                    ' and other object types are skipped.
                    If tblSchemaTables.Rows(iLoop).Item("TABLE_TYPE").ToString = "TABLE" Then
                        .cmbDestinationTable.Items.Add(tblSchemaTables.Rows(iLoop).Item("TABLE_NAME").ToString)
                    End If
                Next
                localDatabase.Close()
                ' Selecting the first table fills the combo's text, which cmdRetrieveColumns later
                ' matches against.
                If .cmbDestinationTable.Items.Count > 0 Then .cmbDestinationTable.SelectedIndex = 0
            End If
            ' Cleared whether or not the open succeeded, so no connection object outlives this
            ' click.
            localDatabase = Nothing
        End With
    End Sub

    Private Sub cmdRetrieveColumns_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRetrieveColumns.Click
        With Me
            Dim tblSchemaColumns As DataTable
            Dim drColumn As DataRow
            .cmbRecnum.Items.Clear()
            If lOpenDatabase(.cmbOutputHandle.Text) = True Then
                tblSchemaColumns = localDatabase.SchemaColumns
                For Each drColumn In tblSchemaColumns.Rows()
                    ' Keeps only the columns of the table currently in the destination box,
                    ' compared as exact text. Retrieving columns before choosing a table therefore
                    ' lists nothing.
                    If drColumn.Item("TABLE_NAME").ToString = .cmbDestinationTable.Text Then
                        .cmbRecnum.Items.Add(drColumn.Item("COLUMN_NAME").ToString)
                    End If
                Next
                localDatabase.Close()
                If .cmbRecnum.Items.Count > 0 Then .cmbRecnum.SelectedIndex = 0
            End If
            localDatabase = Nothing
        End With
    End Sub

    Private Sub picInputHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picInputHandle.MouseDown
        ' Moves focus to the field next to the picture and removes its text highlight, then opens
        ' the shared popup at the click position within the picture.
        cmbInputHandle.Focus()
        cmbInputHandle.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picOutputHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputHandle.MouseDown
        cmbOutputHandle.Focus()
        cmbOutputHandle.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picDestinationTable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestinationTable.MouseDown
        cmbDestinationTable.Focus()
        cmbDestinationTable.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picConversionTable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picConversionTable.MouseDown
        cmbConversionTable.Focus()
        cmbConversionTable.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picRecnum_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRecnum.MouseDown
        cmbRecnum.Focus()
        cmbRecnum.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picRecnumStart_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRecnumStart.MouseDown
        ' The record-number start field is a text box, so only focus is set here, with no
        ' selection reset.
        txtRecnumStart.Focus()
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

End Class
