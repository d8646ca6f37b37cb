' Fills the trigger setup dialog from the shared gData array and writes it back when OK is
' pressed. On load, it prepares the language file, the DSN list and the preset names. It then
' picks the connection page from gData(1) and copies each stored field into its control. Lists
' have to be filled before the stored text is applied to them. cmdOk_Click saves through
' SaveSettings and only then closes the dialog with an OK result.
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports ActiproSoftware.SyntaxEditor
Imports ActiproSoftware.SyntaxEditor.Addons.Dynamic
Partial Public Class frmTriggerSetup

    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub frmTriggerSetup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If File.Exists(Application.StartupPath & "") Then
            rtQuery.Document.LoadLanguageFromXml(Application.StartupPath & "", 0)
        End If

        ' When remote, the text-file browse button is disabled and the DSN choices come from
        ' gDSNlist instead of LoadDSN.
        If gRemoteConnected Then
            cmdBrowseTextfile.Enabled = False
            lblSchemaFolder.Text = "" & frmMain.lRemoteServer & ""
            cmbDSN.Items.Clear()
            If gDSNlist <> "" Then
                For Each dsn As String In Split(gDSNlist, "", -1, CompareMethod.Text)
                    ' Empty pieces of the split list are skipped, so stray delimiters add no blank
                    ' entries.
                    If dsn <> "" Then cmbDSN.Items.Add(dsn)
                Next
            End If
        Else
            cmdBrowseTextfile.Enabled = True
            lblSchemaFolder.Text = ""
            LoadDSN()
        End If

        Me.Text = "" & frmMain.lRemoteServer

        ' Preset names are loaded here so that gData(26) can be applied to cmbHandle later on.
        cmbHandle.Items.Clear()
        For Each preset As clsDBpreset In gDatabasePresets
            cmbHandle.Items.Add(preset.dbName)
        Next

        ' The editor is cleared first, so an empty gData(17) leaves no earlier query showing.
        rtQuery.Text = ""

        Select Case gData(1)
            Case "ODBC"
                navDatabase.SelectedPage = pageDatabaseODBC
            Case "OLEDB"
                navDatabase.SelectedPage = pageDatabaseOLEDB
            Case "SQLserver"
                navDatabase.SelectedPage = pageDatabaseSQLserver
            Case "Oracle"
                navDatabase.SelectedPage = pageDatabaseOracle
            Case "MySQL"
                navDatabase.SelectedPage = pageDatabaseMySql
            Case "MDB"
                navDatabase.SelectedPage = pageDatabaseMDB
            Case "Text"
                navDatabase.SelectedPage = pageText
            Case "XML"
                navDatabase.SelectedPage = pageXML
            Case "sharepoint"
                navDatabase.SelectedPage = pageSharePoint
            Case "Preset"
                navDatabase.SelectedPage = pagePreset
            Case Else
                ' A missing or unknown connection type falls back to the first page.
                navDatabase.SelectedIndex = 0
        End Select

        cmbDSN.Text = gData(2)
        txtODBCusername.Text = gData(3)
        ' PWIDENT is removed from stored passwords before they are shown; the same is done for the
        ' SQL Server and Oracle passwords.
        txtODBCpassword.Text = Replace(gData(4), PWIDENT, "")
        txtODBCdatabase.Text = gData(5)
        txtSQLserver.Text = gData(6)
        txtSQLcatalog.Text = gData(7)
        txtSQLusername.Text = gData(8)
        txtSQLpassword.Text = Replace(gData(9), PWIDENT, "")
        ' CBool accepts strings such as "True" or "False"; a value it cannot convert raises an
        ' exception here.
        If gData(10) <> "" Then chkSQLserverUseLogon.Checked = CBool(gData(10))
        If gData(11) <> "" Then chkSQLserverPersist.Checked = CBool(gData(11))
        txtOracleDatasource.Text = gData(12)
        txtOracleUsername.Text = gData(13)
        txtOraclePassword.Text = Replace(gData(14), PWIDENT, "")
        If gData(15) <> "" Then chkMicrosoftOracleODBC.Checked = CBool(gData(15))
        txtMDB.Text = gData(16)

        ' The stored query keeps line breaks as Chr(165), and they are turned back into CRLF pairs
        ' here.
        If gData(17) <> "" Then rtQuery.Text = Replace(gData(17), Chr(165), vbCrLf)

        ' Any value other than gQueryResultCON, including empty, selects the record-count rule.
        If gData(18) = gQueryResultCON Then
            optColData.Checked = True
        Else
            optNumrec.Checked = True
        End If

        ' An unrecognised operator is shown as equality.
        Select Case gData(19)
            Case gQueryEquals
                optEQ.Checked = True
            Case gQueryGreaterOrEquals
                optGE.Checked = True
            Case gQueryLessOrEquals
                optLE.Checked = True
            Case Else
                optEQ.Checked = True
        End Select
        ' Timeout, count and handle fields keep their designer defaults when the stored value is
        ' empty.
        If gData(20) <> "" Then txtNumrec.Text = gData(20)

        txtColName.Text = gData(21)
        txtColData.Text = gData(22)
        If gData(23) <> "" Then chkCheckAll.Checked = CBool(gData(23))

        If gData(24) <> "" Then txtConnectionTimeout.Text = gData(24)

        If gData(25) <> "" Then txtQueryTimeout.Text = gData(25)

        If gData(26) <> "" Then cmbHandle.Text = gData(26)

        ' The string is converted to Boolean implicitly, unlike the CBool calls above.
        If gData(27) <> "" Then chkOracleTrusted.Checked = gData(27)

        ' LoadSchemaEntries must run before the gData(28) check so Contains sees the current entries.
        ' A stored entry that is not listed is ignored.
        Call LoadSchemaEntries()

        If gData(28) <> "" AndAlso cmbTextSchemaEntry.Items.Contains(gData(28)) Then
            cmbTextSchemaEntry.Text = gData(28)
        End If

        txtSchemaFolder.Text = gData(29)
        txtXMLfile.Text = gData(30)

        txtMysqlServer.Text = gData(31)
        txtMysqlDatabase.Text = gData(32)
        txtMysqlUsername.Text = gData(33)
        txtMysqlPassword.Text = gData(34)
        ' Each Chr(164) in the stored connection string is restored to Chr(38).
        txtOLEDBconnectstring.Text = Replace(gData(35), Chr(164), Chr(38))
        If gData(36) <> "" Then chkXMLhorizontal.Checked = gData(36)

        txtSharePointServer.Text = gData(37)
        ' Each stored entry has the form Title/GUID, and entries are separated by a backslash. The
        ' table is cleared first, so rows are never duplicated.
        tblRows.Clear()
        If gData(38) <> "" Then
            Try
                Dim urls As String() = gData(38).Split("\"c)
                For Each url As String In urls
                    If url = "" Then Continue For
                    Dim Row As DataRow = Me.tblRows.NewRow
                    Row("Title") = url.Split("/"c)(0)
                    Row("GUID") = url.Split("/"c)(1)
                    Me.tblRows.Rows.Add(Row)
                Next
            Catch ex As Exception

            End Try
        End If

        ' "U" selects write and "R" selects read-only; any other value, including empty, selects
        ' read/update/delete.
        Select Case gData(39)
            Case "U"
                optSharePointWrite.Checked = True
            Case "R"
                optSharePointReadOnly.Checked = True
            Case Else
                optSharePointReadUpdateDelete.Checked = True
        End Select
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        ' Settings are saved before DialogResult is set, because setting it closes the modal
        ' dialog.
        SaveSettings(False)
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
