' Provides a window for writing and trying SQL against a database preset chosen from
' gDatabasePresets. It also edits a QueryDatabase step's handle, query, ignore-errors flag and
' destination, read from garrData and written back to gData. Schema browsing and result preview
' both go through lOpenDatabase, which puts a clsDatabase into localDatabase; each caller then
' uses it, closes its connection and sets it back to Nothing. The GetQueries split of the query
' fills cmbQueries, and picking an entry runs ExecutePreview. When query logging is on, the
' LOGGING handle is opened in Shown, written in ExecutePreview and closed in FormClosed.
Imports System.Windows.Forms
Imports System.IO
Imports System
Imports System.Data
Public Class frmCommandQueryDatabase
    ''' <summary>
    ''' One popup menu from ContextPopupMenu is shared by the handle, query and destination icons;
    ''' each icon focuses its own control before showing it.
    ''' </summary>
    Dim myPopup As New ContextMenuStrip
    ''' <summary>
    ''' Late-bound holder for the open clsDatabase; it is only non-Nothing between a successful
    ''' lOpenDatabase and the reset that follows in the same method.
    ''' </summary>
    Dim localDatabase As Object = New Object

    ''' <summary>
    ''' Cached schema entry: one table name plus the names of its columns, gathered once per
    ''' GetDatabaseInfo so selecting a table needs no new connection.
    ''' </summary>
    Private Class clsTableInfo
        Public TableName As String
        Public Columns As New Collection
    End Class
    ''' <summary>
    ''' All clsTableInfo entries for the current handle; replaced by a fresh Collection at the start
    ''' of each GetDatabaseInfo so stale tables never remain.
    ''' </summary>
    Dim localTableInfo As New Collection
    ''' <summary>
    ''' Function descriptions kept parallel to listFunctions items; the Collection is 1-based while
    ''' the list index is 0-based.
    ''' </summary>
    Dim FunctionDescription As Collection
    ''' <summary>
    ''' Last query that ran without error (trailing semicolon already removed), or empty after a
    ''' failed run; tsPreviewRefresh re-runs it.
    ''' </summary>
    Dim lQuery As String

    Public Sub New()

        ' Ésta llamada es exigida por el diseñador
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Closes the log handle only when logging stayed enabled; a failed log write has already
    ''' closed it and cleared gLogQueries.
    ''' </summary>
    Private Sub frmCommandQueryDatabase_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If gLogQueries Then
            dbCloseHandle("LOGGING")
        End If
    End Sub
    ''' <summary>
    ''' Restores grid and interactive-panel settings, loads syntax highlighting if the lexer file
    ''' exists, fills both handle combos and then chooses properties mode or interactive mode
    ''' depending on garrData.
    ''' </summary>
    Private Sub frmCommandQueryDatabase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' Cargamos la configuracion del grid 
            If My.Settings.AutoFillColumns Then
                ' Fill mode and the toolbar check are kept in step so
                ' tsPreviewAutosizeColumns_Click starts from the saved state.
                .gridPreview.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
                .tsPreviewAutosizeColumns.Checked = True
            Else
                .gridPreview.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
                .tsPreviewAutosizeColumns.Checked = False
            End If

            .navInteractive.Visible = My.Settings.ShowInteractiveQuery
            .tsPreviewToggleInteractive.Checked = My.Settings.ShowInteractiveQuery

            ' Inicializamos el label...
            .lblFunctionDescription.Text = ""
            localDatabase = Nothing
            ' Highlighting is optional; without the XML file both editors just show plain text.
            If File.Exists(Application.StartupPath & "\Lexer.SQL.xml") Then
                .txtQuery.Document.LoadLanguageFromXml(Application.StartupPath & "\Lexer.SQL.xml", 0)
                .txtInteractive.Document.LoadLanguageFromXml(Application.StartupPath & "\Lexer.SQL.xml", 0)
            End If

            ' Limpiamos los combos
            .cmbHandle.Items.Clear()
            .cmbDestination.Items.Clear()
            ' Cargamos los Handles
            Dim iCon As Object
            ' Handle and destination combos get the same preset names in the same order.
            For Each iCon In gDatabasePresets
                .cmbHandle.Items.Add(iCon.dbName)
                .cmbDestination.Items.Add(iCon.dbName)
            Next
            ' Non-Nothing garrData means an existing step is being edited: index 0 handle, 1
            ' query, 2 ignore-errors flag, 3 destination; empty entries leave the control's
            ' default.
            If garrData IsNot Nothing Then
                .Text = "QueryDatabase Properties"
                .picDestination.Visible = True
                .lblDestination.Visible = True
                .cmbDestination.Visible = True
                .chkIgnoreErrors.Visible = True

                If garrData(0) <> "" Then
                    .cmbHandle.Text = garrData(0)
                End If
                ' Newlines are stored as "}|{" inside the serialized step, so two lines "SELECT 1"
                ' and "FROM x" arrive as "SELECT 1}|{FROM x".
                .txtQuery.Text = Replace(garrData(1), "}|{", ControlChars.NewLine)
                If garrData(2) <> "" Then
                    .chkIgnoreErrors.Checked = CBool(garrData(2))
                End If
                If garrData(3) <> "" Then
                    .cmbDestination.Text = garrData(3)
                End If

            Else
                ' Without garrData the destination and ignore-errors controls are hidden, because
                ' only the properties mode returns them.
                .Text = "QueryDatabase • Interactive"
                .picDestination.Visible = False
                .lblDestination.Visible = False
                .cmbDestination.Visible = False
                .chkIgnoreErrors.Visible = False
            End If
            ' Maximized is set last, after every control has its content.
            myPopup = ContextPopupMenu()
            Me.WindowState = FormWindowState.Maximized
        End With
    End Sub
    ''' <summary>
    ''' Checks that a handle and a query are present, then serializes the step into gData in the
    ''' same field order that Load reads from garrData.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If cmbHandle.Text = "" Then
            ErrorProvider1.SetError(cmbHandle, "Database Handle not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbHandle, "")
        End If
        If txtQuery.Text = "" Then
            ErrorProvider1.SetError(txtQuery, "Query not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtQuery, "")
        End If

        ' Fields are joined by "]|[": handle DB1, query "SELECT 1" / "FROM x", ignore checked and
        ' destination OUT give "DB1]|[SELECT 1}|{FROM x]|[1]|[OUT".
        gData = cmbHandle.Text & "]|["
        gData = gData & Replace(txtQuery.Text, ControlChars.NewLine, "}|{") & "]|["

        ' The ignore-errors flag is written as "1" or "0", which Load turns back into a Boolean
        ' with CBool.
        If chkIgnoreErrors.Checked = True Then
            gData = gData & "1]|["
        Else
            gData = gData & "0]|["
        End If
        gData = gData & cmbDestination.Text
        ' Setting DialogResult closes a modally shown form and hands gData to the caller.
        DialogResult = DialogResult.OK

    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub
    ''' <summary>
    ''' Page 1 rebuilds cmbQueries from the current query text each time it is opened, so edits on
    ''' the query page show up there; page 0 needs no work.
    ''' </summary>
    Private Sub navMain_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles navMain.SelectedPageChanged
        Select Case navMain.SelectedIndex
            Case 0
            Case 1
                Dim Queries As Collection
                Queries = GetQueries(txtQuery.Text, True)
                cmbQueries.Items.Clear()
                ' GetQueries may return Nothing, which leaves the combo empty.
                If Not Queries Is Nothing Then
                    Dim iID As Object
                    For Each iID In Queries
                        cmbQueries.Items.Add(iID)
                    Next
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Schema browsing and the interactive panel are only usable for a handle that isValidDBpreset
    ''' accepts.
    ''' </summary>
    Private Sub UpdateHandle(ByVal strHandle As String)
        cmdGetDatabaseInfo.Enabled = isValidDBpreset(strHandle)
        navInteractive.Enabled = cmdGetDatabaseInfo.Enabled
    End Sub
    ''' <summary>
    ''' Both the selection and typed text re-run the check, so a handle entered by hand also enables
    ''' or disables the controls.
    ''' </summary>
    Private Sub cmbHandle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHandle.SelectedIndexChanged
        UpdateHandle(cmbHandle.Text)
    End Sub
    Private Sub cmbHandle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHandle.TextChanged
        UpdateHandle(cmbHandle.Text)
    End Sub
    ''' <summary>
    ''' Clearing the selection before the popup opens leaves the caret in the combo with no text
    ''' highlighted.
    ''' </summary>
    Private Sub picHandle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHandle.MouseDown
        cmbHandle.Focus()
        cmbHandle.SelectionLength = 0
        Me.myPopup.Show(sender, e.Location)
    End Sub
    Private Sub picQuery_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQuery.MouseDown
        txtQuery.Focus()
        Me.myPopup.Show(sender, e.Location)
    End Sub
    ''' <summary>
    ''' Loads table and column names for the selected handle into localTableInfo, then lists the
    ''' tables; errors show a message and restore the cursor and status text.
    ''' </summary>
    Private Sub GetDatabaseInfo(ByVal strHandle As String)
        On Error GoTo GetDatabaseInfo_err
        Dim i As Integer
        Me.Cursor = Cursors.WaitCursor
        Me.listTables.Items.Clear()
        Me.listTables.Refresh()
        Me.listColumns.Items.Clear()
        Me.listColumns.Refresh()
        ' Borramos las colecciones de informacion de tablas y columnas
        Me.localTableInfo = New Collection

        Me.sbInfo.Text = "Connecting, please wait..."
        Me.StatusStrip1.Refresh()
        ' If the connection fails, lOpenDatabase has already shown the error and localTableInfo
        ' stays empty, so the list ends up cleared.
        If lOpenDatabase(Me.cmbHandle.Text) Then
            ' Creamos un datatable que contenga todas las columnas de la base de datos
            Dim dtColumns As DataTable = localDatabase.dbCON.SchemaColumns
            Dim dtTables As DataTable

            Me.sbInfo.Text = "Retrieving table information, please wait..."
            Me.StatusStrip1.Refresh()

            ' Recuperamos las tablas de la base de datos
            dtTables = localDatabase.dbCON.SchemaTables
            ' Para cada tabla en la base de datos creamos un objeto TableInfo con sus correspondientes columnas
            For i = 0 To dtTables.Rows.Count - 1
                ' Only rows whose TABLE_TYPE is exactly "TABLE" are kept, so other schema object
                ' types never appear in the list.
                If dtTables.Rows(i).Item("TABLE_TYPE").ToString = "TABLE" Then
                    Dim ti As New clsTableInfo
                    ti.TableName = dtTables.Rows(i).Item("TABLE_NAME").ToString
                    ti.Columns = New Collection
                    ' Every column row is scanned for each table and matched by TABLE_NAME, so the
                    ' work grows with tables times columns.
                    For Each drColumn As DataRow In dtColumns.Rows
                        If drColumn.Item("TABLE_NAME").ToString = ti.TableName Then
                            ti.Columns.Add(drColumn.Item("COLUMN_NAME").ToString)
                        End If
                    Next
                    ' Agregamos las tablas a las colecciones de tablas
                    Me.localTableInfo.Add(ti)
                End If
            Next
            ' The connection is closed as soon as both schema tables are read; later browsing uses
            ' only the cached collection.
            localDatabase.dbCON.Close()
        End If
        localDatabase = Nothing
        Dim strTable As clsTableInfo
        ' Tables whose name is already in the list are skipped, so a name that comes back more
        ' than once is shown once.
        For Each strTable In localTableInfo
            If Not Me.listTables.Items.Contains(strTable.TableName) Then
                Me.listTables.Items.Add(strTable.TableName)
            End If
        Next

        Me.Cursor = Cursors.Default
        Me.sbInfo.Text = ""
        Exit Sub
' Error path: there is no connection close here, only the message box, cursor reset and status
' reset.
GetDatabaseInfo_err:
        MessageBox.Show(Err.Description(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.Cursor = Cursors.Default
        Me.sbInfo.Text = ""
    End Sub

    Private Sub cmdGetDatabaseInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGetDatabaseInfo.Click
        Me.GetDatabaseInfo(Me.cmbHandle.Text)
    End Sub
    ''' <summary>
    ''' Resolves the handle with GetPresetDatabase and opens it into localDatabase; returns True on
    ''' success, otherwise shows an error box and returns False.
    ''' </summary>
    Private Function lOpenDatabase(ByVal strHandle As String) As Boolean
        On Error GoTo lOpenDatabase_err
        Dim lsError As String
        Dim db As clsDBpreset
        lsError = ""
        db = GetPresetDatabase(strHandle)
        With Me
            If Not (db Is Nothing) Then
                .localDatabase = New clsDatabase
                ' On failure the message comes from gDatabaseError; on a runtime error it comes
                ' from Err.Description.
                If PresetOpenDatabase(db, .localDatabase) Then
                    lOpenDatabase = True
                    Exit Function
                Else
                    lsError = gDatabaseError
                End If
            End If
        End With
        ' Both the "no preset found" case and the open failure fall through to the message box
        ' below.
        GoTo lOpenDatabase_cleanup

lOpenDatabase_err:
        lsError = Err.Description

lOpenDatabase_cleanup:
        MessageBox.Show(lsError, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        lOpenDatabase = False
    End Function

    ''' <summary>
    ''' The chosen statement is typed into the focused query editor by SendKeys, so focus must move
    ''' there first; SendReplace escapes characters SendKeys would otherwise treat as commands.
    ''' </summary>
    Private Sub listStatements_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listStatements.DoubleClick
        If listStatements.SelectedItem <> "" Then
            txtQuery.Focus()
            SendKeys.Send(SendReplace(listStatements.SelectedItem))
            navMain.SelectedPage = pageQuery
        End If
    End Sub

    Private Sub listTables_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listTables.DoubleClick
        If listTables.SelectedItem <> "" Then
            txtQuery.Focus()
            SendKeys.Send(listTables.SelectedItem & " ")
            navMain.SelectedPage = pageQuery
        End If
    End Sub

    ''' <summary>
    ''' The tables context menu opens on right-click only when a table is selected, so its actions
    ''' always have an item to use.
    ''' </summary>
    Private Sub listTables_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listTables.MouseDown
        If e.Button = MouseButtons.Right Then
            If listTables.SelectedItems.Count > 0 Then
                Me.cmTables.Show(sender, e.Location)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the column list from the cache for the first table whose name equals the selection; no
    ''' database access happens here.
    ''' </summary>
    Private Sub listTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listTables.SelectedIndexChanged
        On Error GoTo listTables_SelectedIndexChanged_err
        Dim ti As clsTableInfo
        Dim Column As String
        Me.Cursor = Cursors.WaitCursor
        Me.sbInfo.Text = "Retrieving table information, please wait..."
        Me.StatusStrip1.Refresh()
        Me.listColumns.Items.Clear()
        ' start adding columns
        For Each ti In Me.localTableInfo
            If ti.TableName = Me.listTables.SelectedItem Then
                For Each Column In ti.Columns
                    Me.listColumns.Items.Add(Column)
                Next Column
                Exit For
            End If
        Next ti

        Me.Cursor = Cursors.Default
        Me.sbInfo.Text = ""
        Exit Sub
listTables_SelectedIndexChanged_err:
        MessageBox.Show(Err.Description(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.Cursor = Cursors.Default
        Me.sbInfo.Text = ""
    End Sub

    ''' <summary>
    ''' Each selected column is typed followed by ", ", including the last one, unlike the
    ''' context-menu action which trims the final separator.
    ''' </summary>
    Private Sub listColumns_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listColumns.DoubleClick
        If listColumns.SelectedItems.Count > 0 Then
            Dim iCol As String
            For Each iCol In listColumns.SelectedItems
                txtQuery.Focus()
                SendKeys.Send(iCol & ", ")
                navMain.SelectedPage = pageQuery
            Next iCol
        End If
    End Sub
    Private Sub listFunctions_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listFunctions.DoubleClick
        If listFunctions.SelectedItem <> "" Then
            txtQuery.Focus()
            SendKeys.Send(SendReplace(listFunctions.SelectedItem) & " ")
            navMain.SelectedPage = pageQuery

        End If
    End Sub
    ''' <summary>
    ''' Wraps each SendKeys special character in braces so it is typed literally, e.g. "COUNT(*)"
    ''' becomes "COUNT{(}*{)}".
    ''' </summary>
    Private Function SendReplace(ByVal strData As String) As String
        Dim i As Integer
        Dim lChars As String
        lChars = "+^%~[]()"
        ' Processing one character at a time is safe because the inserted braces are not in the
        ' list, so nothing is escaped twice.
        For i = 1 To lChars.Length
            strData = Replace(strData, lChars.Substring(i - 1, 1), "{" & lChars.Substring(i - 1, 1) & "}")
        Next i
        SendReplace = strData
    End Function

    Private Sub cmbQueries_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbQueries.SelectedIndexChanged
        ExecutePreview(Me.cmbHandle.Text, Me.cmbQueries.Text)
    End Sub
    ''' <summary>
    ''' Runs a query on the given handle and shows its result on the preview page, copying the query
    ''' text into the interactive editor first; when logging is active the last successful query is
    ''' also written to the log table.
    ''' </summary>
    Private Sub ExecutePreview(ByVal strHandle As String, ByVal strQuery As String)
        On Error GoTo ExecutePreview_err
        ' The empty check also protects the Substring below, which needs at least one character.
        If strQuery = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Me.sbInfo.Text = "Connecting, please wait..."
        Me.StatusStrip1.Refresh()
        Me.navMain.SelectedPage = Me.pagePreview
        Me.tsPreviewInfo.Text = ""
        Me.tsPreview.Refresh()
        Me.txtInteractive.Text = strQuery
        If Me.lOpenDatabase(strHandle) Then
            Dim ds As System.Data.DataSet
            Dim dt As System.Data.DataTable

            Me.sbInfo.Text = "Executing query, please wait..."
            Me.StatusStrip1.Refresh()

            ' One trailing semicolon is removed before running: "SELECT * FROM t;" runs as "SELECT
            ' * FROM t".
            If strQuery.Substring(strQuery.Length - 1, 1) = ";" Then
                strQuery = strQuery.Substring(0, strQuery.Length - 1)
            End If
            If localDatabase.dbCON.Query(strQuery) Then
                ' Statements that return no rows clear the grid and report the affected-record
                ' count; everything else is loaded into a new DataTable and bound to the grid.
                If Me.localDatabase.dbCON.isNonQuery Then
                    Me.gridPreview.DataSource = Nothing
                    Me.tsPreviewInfo.Text = "Records affected by query: " & Me.localDatabase.dbCON.AffectedRecords.ToString
                Else
                    ds = New DataSet
                    dt = New DataTable
                    ds.Tables.Add(dt)
                    ' Upsert load fills the empty table from the reader returned by dbCON.Read.
                    ds.Load(Me.localDatabase.dbCON.Read, LoadOption.Upsert, ds.Tables(0))
                    Me.gridPreview.DataSource = ds.Tables(0)
                    Me.tsPreviewInfo.Text = "Result contains " & Me.gridPreview.Rows.Count.ToString & " records"
                End If
                ' Only a query that ran without error is kept for refresh and logging; a failed
                ' one clears lQuery.
                lQuery = strQuery
            Else
                MessageBox.Show(Me.localDatabase.dbCON.ErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                lQuery = ""
            End If

            ' Cerramos la conexion a la base de datos
            Me.localDatabase.dbCON.Close()
            ' se cierra la conexión antes de hacer el logEntry
            'Add the logging
            If gLogQueries And gInfo.DBO Then
                ' Next log entry number is the highest existing LogEntry plus one, or 1 when the
                ' log table has no rows.
                Dim iCount As Integer = 1
                If gDatabase("LOGGING").dbCON.Query("SELECT LogEntry FROM " & gConfiguration.LogQueryTable & " ORDER BY LogEntry DESC") Then
                    If gDatabase("LOGGING").dbCON.Read.HasRows Then
                        gDatabase("LOGGING").dbCON.Read.Read()
                        iCount = gDatabase("LOGGING").dbCON.Read("LogEntry") + 1
                    End If
                End If

                ' The insert is attempted only while the LOGGING connection is open.
                If gDatabase("LOGGING").dbCON.isOpen Then
                    If Not gDatabase("LOGGING").dbCON.Query("INSERT INTO " & gConfiguration.LogQueryTable & " (LogEntry, fldTimestamp, fldQuery) VALUES ('" & iCount.ToString & "','" & Format(Now, "dd-MMM-yyyy HH:mm:ss") & "','" & Replace(lQuery, "'", "''") & "')") Then
                        ' A failed write turns logging off for the rest of the session and closes
                        ' the handle, so FormClosed does not close it again.
                        gLogQueries = False
                        MessageBox.Show("ERROR in Log2Database: " & gDatabase("LOGGING").dbCON.ErrorMessage, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        dbCloseHandle("LOGGING")
                    End If
                End If
            End If
        End If
        ' Reset on every normal path, including when lOpenDatabase failed and localDatabase was
        ' never opened.
        Me.localDatabase = Nothing
        Me.Cursor = Cursors.Default
        Me.sbInfo.Text = ""
        Exit Sub
ExecutePreview_err:
        MessageBox.Show(Err.Description(), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ' The error path closes the connection only if one was created before the failure.
        If Me.localDatabase IsNot Nothing Then Me.localDatabase.dbCON.Close()
        Me.localDatabase = Nothing
        Me.Cursor = Cursors.Default
        Me.sbInfo.Text = ""
    End Sub
    Private Sub listStatements_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listStatements.MouseDown
        If e.Button = MouseButtons.Right Then
            If listStatements.SelectedItems.Count > 0 Then
                Me.cmStatements.Show(sender, e.Location)
            End If
        End If
    End Sub

    Private Sub mnuAddToQueryStatements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddToQueryStatements.Click
        txtQuery.Focus()
        SendKeys.Send(SendReplace(listStatements.SelectedItem))
        navMain.SelectedPage = pageQuery
    End Sub

    Private Sub mnuAddToQueryTables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddToQueryTables.Click
        txtQuery.Focus()
        SendKeys.Send(listTables.SelectedItem & " ")
        navMain.SelectedPage = pageQuery
    End Sub

    ''' <summary>
    ''' With one column selected it is typed with a trailing space; with several they are joined by
    ''' ", " and the last two characters are cut, e.g. A and B give "A, B, " then "A, B".
    ''' </summary>
    Private Sub mnuAddToQueryColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddToQueryColumns.Click
        If listColumns.SelectedItems.Count = 1 Then
            txtQuery.Focus()
            SendKeys.Send(listColumns.SelectedItem & " ")
        Else
            Dim strAll As String
            strAll = ""
            Dim item As String
            For Each item In listColumns.SelectedItems
                strAll = strAll & item & ", "
            Next item
            If strAll <> "" Then
                strAll = strAll.Substring(0, strAll.Length - 2)
                txtQuery.Focus()
                SendKeys.Send(strAll)
            End If
        End If
        navMain.SelectedPage = pageQuery
    End Sub

    Private Sub mnuAddToQueryFunctions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddToQueryFunctions.Click
        txtQuery.Focus()
        SendKeys.Send(SendReplace(listFunctions.SelectedItem) & " ")
        navMain.SelectedPage = pageQuery
    End Sub

    Private Sub listColumns_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listColumns.MouseDown
        If e.Button = MouseButtons.Right Then
            If listColumns.SelectedItems.Count > 0 Then
                Me.cmColumns.Show(sender, e.Location)
            End If
        End If
    End Sub
    Private Sub listFunctions_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listFunctions.MouseDown
        If e.Button = MouseButtons.Right Then
            If listFunctions.SelectedItems.Count > 0 Then
                Me.cmFunctions.Show(sender, e.Location)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the selected text in the first view of the editor changes case.
    ''' </summary>
    Private Sub tsQueryUppercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsQueryUppercase.Click
        txtQuery.Views(0).SelectedText = txtQuery.Views(0).SelectedText.ToUpper
    End Sub

    Private Sub tsQueryLowercase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsQueryLowercase.Click
        txtQuery.Views(0).SelectedText = txtQuery.Views(0).SelectedText.ToLower
    End Sub

    ''' <summary>
    ''' Nothing is re-run unless a query from cmbQueries has been picked; an empty lQuery makes
    ''' ExecutePreview return at once.
    ''' </summary>
    Private Sub tsPreviewRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPreviewRefresh.Click
        If cmbQueries.SelectedIndex = -1 Then Exit Sub
        ExecutePreview(Me.cmbHandle.Text, lQuery)
    End Sub

    ''' <summary>
    ''' Guarded because an empty grid has no row 0; the first cell of the row becomes current, which
    ''' also moves the grid to that row.
    ''' </summary>
    Private Sub tsPreviewMoveToFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPreviewMoveToFirst.Click
        If Me.gridPreview.Rows.Count > 0 Then
            Me.gridPreview.CurrentCell = Me.gridPreview.Rows(0).Cells(0)
        End If
    End Sub

    Private Sub tsPreviewMoveToLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPreviewMoveToLast.Click
        If Me.gridPreview.Rows.Count > 0 Then
            Me.gridPreview.CurrentCell = Me.gridPreview.Rows(Me.gridPreview.Rows.Count - 1).Cells(0)
        End If
    End Sub
    Private Sub picDestination_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestination.MouseDown
        Me.cmbDestination.Focus()
        Me.cmbDestination.SelectionLength = 0
        Me.myPopup.Show(sender, e.Location)
    End Sub
    ''' <summary>
    ''' Reads the functions of one group from the INTERNAL preset and fills listFunctions and
    ''' FunctionDescription in the same order, one pair per row.
    ''' </summary>
    Private Sub LoadFunctions(ByVal strGroup As String)
        Dim db As clsDatabase
        Me.listFunctions.Items.Clear()
        Me.lblFunctionDescription.Text = ""
        ' The descriptions are rebuilt even when INTERNAL is not a valid preset, so the list and
        ' the collection stay empty together.
        FunctionDescription = New Collection
        If isValidDBpreset("INTERNAL") Then
            db = New clsDatabase
            If PresetOpenDatabase(GetPresetDatabase("INTERNAL"), db) Then
                If db.dbCON.Open Then
                    ' Single quotes in the group name are doubled so the name stays inside the SQL
                    ' string literal.
                    If db.dbCON.Query("SELECT * FROM INTERNAL_FUNCTIONS WHERE strGroup='" & Replace(strGroup, "'", "''") & "' ORDER BY strFunction") Then
                        Do While db.dbCON.Read.Read
                            Me.listFunctions.Items.Add(db.dbCON.Read("strFunction"))
                            FunctionDescription.Add(db.dbCON.Read("strDescription").ToString)
                        Loop
                    End If
                    db.dbCON.Close()
                    db = Nothing
                End If
            End If
        End If
    End Sub
    Private Sub cmbFunctions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFunctions.SelectedIndexChanged
        Me.LoadFunctions(Me.cmbFunctions.Text)
    End Sub
    ''' <summary>
    ''' A selection index of -1 (nothing selected) is skipped; otherwise index 0 maps to description
    ''' Item(1).
    ''' </summary>
    Private Sub listFunctions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listFunctions.SelectedIndexChanged
        If Me.listFunctions.SelectedIndex < 0 Then Exit Sub
        Me.lblFunctionDescription.Text = FunctionDescription.Item(Me.listFunctions.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Previews all rows of the selected table; the trailing semicolon is removed again inside
    ''' ExecutePreview.
    ''' </summary>
    Private Sub mnuSelectTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectTable.Click
        ExecutePreview(Me.cmbHandle.Text, "SELECT * FROM " & Me.listTables.SelectedItem & ";")
    End Sub

    ''' <summary>
    ''' Runs the text of the interactive editor as it is, through the same preview and logging path.
    ''' </summary>
    Private Sub cmdRunQuery_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRunQuery.Click
        ExecutePreview(Me.cmbHandle.Text, Me.txtInteractive.Text)
    End Sub

    Private Sub mnuStatementAdd2Interactive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatementAdd2Interactive.Click
        txtInteractive.Focus()
        SendKeys.Send(SendReplace(listStatements.SelectedItem))
    End Sub

    Private Sub mnuTablesAdd2Interactive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTablesAdd2Interactive.Click
        txtInteractive.Focus()
        SendKeys.Send(listTables.SelectedItem & " ")
    End Sub

    ''' <summary>
    ''' Same joining rule as mnuAddToQueryColumns_Click, but typed into the interactive editor and
    ''' without switching pages.
    ''' </summary>
    Private Sub mnuColumnsAdd2Interactive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColumnsAdd2Interactive.Click
        If listColumns.SelectedItems.Count = 1 Then
            txtInteractive.Focus()
            SendKeys.Send(listColumns.SelectedItem & " ")
        Else
            Dim strAll As String
            strAll = ""
            Dim item As String
            For Each item In listColumns.SelectedItems
                strAll = strAll & item & ", "
            Next item
            If strAll <> "" Then
                strAll = strAll.Substring(0, strAll.Length - 2)
                txtInteractive.Focus()
                SendKeys.Send(strAll)
            End If
        End If
    End Sub

    Private Sub mnuFunctionsAdd2Interactive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFunctionsAdd2Interactive.Click
        txtInteractive.Focus()
        SendKeys.Send(SendReplace(listFunctions.SelectedItem) & " ")
    End Sub

    ''' <summary>
    ''' Applies the toggle at once and saves it in My.Settings, which Load reads the next time the
    ''' form opens.
    ''' </summary>
    Private Sub tsPreviewAutosizeColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPreviewAutosizeColumns.Click
        If tsPreviewAutosizeColumns.Checked Then
            Me.gridPreview.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Else
            Me.gridPreview.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        End If
        My.Settings.AutoFillColumns = tsPreviewAutosizeColumns.Checked
    End Sub

    ''' <summary>
    ''' Visibility of the interactive panel is saved in My.Settings and restored in Load.
    ''' </summary>
    Private Sub tsPreviewToggleInteractive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsPreviewToggleInteractive.Click
        My.Settings.ShowInteractiveQuery = tsPreviewToggleInteractive.Checked
        Me.navInteractive.Visible = tsPreviewToggleInteractive.Checked
    End Sub

    ''' <summary>
    ''' Repaints first so the form is drawn before the log database opens.
    ''' </summary>
    Private Sub frmCommandQueryDatabase_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Refresh()
        ' The result of OpenLogDatabase becomes gLogQueries, so a failed open leaves logging off
        ' for this form.
        If gInfo.DBO AndAlso gConfiguration.LogQueries Then
            gLogQueries = OpenLogDatabase()
        End If
    End Sub
End Class
