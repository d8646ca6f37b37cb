' Saves and restores an export-table command's settings through the shared string array gData,
' using slots 0 to 31. On load, both variable combos are filled from gVariables as @name@ and from
' gVariablesShared as $name$. The query editor's language is loaded from Scripts.xml when that
' file exists, LoadDSN runs, and then each gData slot is copied into its control. Slot 9 and the
' page names in slots 26 and 27 decide how slots 0–4 and 16–20 are read. On OK, gData is rebuilt
' with the same layout and the dialog result is set, so a change to one slot's meaning must be
' made in both handlers.
Imports System.Data.SqlClient
Imports Oracle.DataAccess.Client
Imports MySql.Data.MySqlClient
Imports System.IO
Imports ComponentFactory.Krypton.Toolkit
Imports System.Data.Common
Imports System.Data.OleDb
Imports ActiproSoftware.SyntaxEditor
Imports ComponentFactory.Krypton.Navigator

Partial Public Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Form Events"

    Private Sub frmCommandExportTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            Dim prop As clsVariable

            ' When both variable lists are missing, the warning is shown and a close is requested.
            ' The If blocks below skip any list that is Nothing, so the combos stay empty.
            If gVariables Is Nothing And gVariablesShared Is Nothing Then
                MessageBox.Show("No variables have been defined.", "Export Table", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.Close()
            End If

            .cmbVarTable.Items.Clear()
            .cmbVarIndex.Items.Clear()

            ' Per-command variables get @ delimiters and shared variables get $ delimiters, so
            ' both kinds can sit in one combo and still be told apart.
            If gVariables Is Nothing = False Then
                For Each prop In gVariables
                    .cmbVarTable.Items.Add("@" & prop.varName & "@")
                    .cmbVarIndex.Items.Add("@" & prop.varName & "@")
                Next
            End If

            If gVariablesShared Is Nothing = False Then
                For Each prop In gVariablesShared
                    .cmbVarTable.Items.Add("$" & prop.varName & "$")
                    .cmbVarIndex.Items.Add("$" & prop.varName & "$")
                Next
            End If

            ' The syntax language file is optional; without it the editor keeps its default
            ' language.
            If File.Exists(Application.StartupPath & "\Scripts.xml") Then
                rtQuery.Document.LoadLanguageFromXml(Application.StartupPath & "\Scripts.xml", 0)
            End If

            'load dsn
            LoadDSN()

            ' Slot 9 is "1" when BCP was chosen. Slots 0–4 then hold server, user, password and
            ' timeout for the BCP fields, and slot 27 is not consulted.
            If gData(9) = "1" Then
                .txtServer.Text = gData(0)
                .txtUsernameBCP.Text = gData(1)
                .txtPasswordBCP.Text = gData(2)
                If gData(4) <> "" Then
                    .txtTimeoutBCP.Text = gData(4)
                End If
            Else
                ' Slot 27 holds the source page's caption in upper case, as written by cmdOk. Any
                ' value that matches neither label, including an empty one, opens the ODBC page.
                Select Case gData(27)
                    Case "ODBC"
                        .cmbDSN.Text = gData(0)
                        .txtODBCusername.Text = gData(1)
                        .txtODBCpassword.Text = gData(2)
                        .txtODBCdatabase.Text = gData(3)
                        If gData(4) <> "" Then
                            .txtTimeout.Text = gData(4)
                        End If
                        navDBtable.SelectedPage = pageDBtableODBC
                    Case "MICROSOFT SQL SERVER"
                        .txtSQLserver.Text = gData(0)
                        .txtSQLcatalog.Text = gData(1)
                        .txtSQLusername.Text = gData(2)
                        .txtSQLpassword.Text = gData(3)
                        If gData(4) <> "" Then
                            ' Slot 4 is a two-character flag string on the SQL Server page. For
                            ' example, "10" checks Use Logon and leaves Persist cleared, because
                            ' each one-character string converts to a Boolean.
                            .chkSQLserverUseLogon.Checked = gData(4).Substring(0, 1)
                            .chkSQLserverPersist.Checked = gData(4).Substring(1, 1)
                        End If
                        navDBtable.SelectedPage = pageDBtableSQL
                    Case Else
                        .cmbDSN.Text = gData(0)
                        .txtODBCusername.Text = gData(1)
                        .txtODBCpassword.Text = gData(2)
                        .txtODBCdatabase.Text = gData(3)
                        If gData(4) <> "" Then
                            .txtTimeout.Text = gData(4)
                        End If
                        navDBtable.SelectedPage = pageDBtableODBC
                End Select
            End If

            .cmbTable.Text = gData(5)
            If gData(6) <> "" Then
                .txtDelimiter.Text = gData(6)
            End If
            .txtOutputFile.Text = gData(7)
            If gData(8) <> "" Then
                ' CInt turns "1" into 1, which converts to True, and "0" into False. An empty slot
                ' is skipped, so the checkbox keeps its designer state.
                .chkAppend.Checked = CInt(gData(8))
            End If
            If gData(9) <> "" Then
                .chkUseBCP.Checked = CInt(gData(9))
            End If
            If gData(10) <> "" Then
                .chkNativeMode.Checked = CInt(gData(10))
            End If
            If gData(11) <> "" Then
                .chkTrustedConnection.Checked = CInt(gData(11))
            End If
            If gData(12) <> "" Then
                .chkDisableLogging.Checked = CInt(gData(12))
            End If
            If gData(13) <> "" Then
                .chkUseQuery.Checked = CInt(gData(13))
            End If
            If gData(14) <> "" Then
                ' cmdOk stores the query with line breaks turned into spaces. Here every space
                ' becomes a line break, so "SELECT a FROM t" reloads as four lines.
                .rtQuery.Text = gData(14).Replace(" ", vbCrLf)
            End If

            ' "S" selects SQL-only export and "B" selects both. "T" or any other value falls to
            ' table export.
            Select Case gData(15)
                Case "S"
                    optExportSQL.Checked = True
                Case "B"
                    optBoth.Checked = True
                Case Else
                    optExportTable.Checked = True
            End Select

#Region "Setup DB"
            ' Slot 26 is the destination page's caption in upper case. On the SQL Server page,
            ' slots 16–20 are server, database, user, password and flags; on the ODBC page they
            ' are DSN, table, user, password and database.
            Select Case gData(26)
                Case "ODBC"
                    .cmbDSN2.Text = gData(16)
                    .txtUsername2.Text = gData(18)
                    .txtPassword2.Text = gData(19)
                    .txtDatabase2.Text = gData(20)
                    navDBsql.SelectedPage = pageSQLodbc
                Case "SQL SERVER"
                    .txtSQLexportServer.Text = gData(16)
                    .txtSQLexportDatabase.Text = gData(17)
                    .txtSQLexportUsername.Text = gData(18)
                    .txtSQLexportPassword.Text = gData(19)
                    ' Slot 20 uses the same two-character flag layout as slot 4: trusted first,
                    ' then persist.
                    If gData(20) = "" = False Then
                        .chkSQLexportTrusted.Checked = gData(20).Substring(0, 1)
                        .chkSQLexportPersist.Checked = gData(20).Substring(1, 1)
                    End If

                    navDBsql.SelectedPage = pageSQLsqlserver
                Case Else
                    .cmbDSN2.Text = gData(16)
                    ' Only this fallback branch reads slot 17 as a table name. The ODBC save
                    ' writes slot 17 as an empty string.
                    .cmbTable2.Text = gData(17)
                    .txtUsername2.Text = gData(18)
                    .txtPassword2.Text = gData(19)
                    .txtDatabase2.Text = gData(20)

                    navDBsql.SelectedPage = pageSQLodbc
            End Select
#End Region

            ' Slot 28 is always written by cmdOk, so when it is non-empty it overrides the table
            ' set from slot 17.
            If gData(28) <> "" Then
                .cmbTable2.Text = gData(28)
            End If
            If gData(21) <> "" Then
                .chkEnableTable.Checked = CInt(gData(21))
            End If
            ' A saved variable is restored only if it still exists. This avoids selecting a name
            ' that was deleted since the command was saved.
            If gData(22) <> "" AndAlso .cmbVarTable.Items.Contains(gData(22)) Then
                .cmbVarTable.Text = gData(22)
            End If

#Region "Index Name"

            ' Slots 21 and 23 are saved as "" rather than "0" when unchecked. An unchecked box
            ' therefore leaves the checkbox at its designer default.
            If gData(23) = "" = False Then
                .chkEnableIndex.Checked = CInt(gData(23))
            End If

#End Region

            If gData(24) <> "" Then
                ' Both combos are filled with the same items, so checking cmbVarTable's list also
                ' validates the index variable name.
                If .cmbVarTable.Items.Contains(gData(24)) Then
                    .cmbVarIndex.Text = gData(24)
                End If
            End If

            If gData(25) <> "" Then
                .txtIndexFilter.Text = gData(25)
            End If

#Region "Options"
            If gData(29) <> "" Then
                ' The "1" or "0" string converts directly to a Boolean, with no CInt step.
                .chkIfNotExist.Checked = gData(29)
            End If
            If gData(30) <> "" Then
                .chkIncludeTable.Checked = gData(30)
            End If
            If gData(31) <> "" Then
                .chkIncludeIndex.Checked = gData(31)
            End If
#End Region
        End With
    End Sub
#End Region
#Region "Form Buttons"

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

#Region "Save Information"
        ' ReDim discards the previous contents and makes a 32-element array (0 to 31). Every slot
        ' is assigned below, so none is left Nothing.
        ReDim gData(31)

        If chkUseBCP.Checked Then
            gData(0) = txtServer.Text
            gData(1) = txtUsernameBCP.Text
            ' PWIDENT is appended to every password slot. The password sits in slot 2 for BCP and
            ' ODBC, but in slot 3 for SQL Server, where slot 2 is the user name.
            gData(2) = txtPasswordBCP.Text & PWIDENT
            gData(3) = ""
            gData(4) = txtTimeoutBCP.Text
        Else
            ' The page is told apart by its caption. Renaming the ODBC page would send its values
            ' down the SQL Server branch.
            If navDBtable.SelectedPage.Text = "ODBC" Then
                gData(0) = cmbDSN.Text
                gData(1) = txtODBCusername.Text
                gData(2) = txtODBCpassword.Text & PWIDENT
                gData(3) = txtODBCdatabase.Text
                gData(4) = txtTimeout.Text
            Else
                gData(0) = txtSQLserver.Text
                gData(1) = txtSQLcatalog.Text
                gData(2) = txtSQLusername.Text
                gData(3) = txtSQLpassword.Text & PWIDENT
                '1 = 1st bit (use login)
                '0 = use trusted
                If chkSQLserverUseLogon.Checked Then
                    gData(4) = "1"
                Else
                    gData(4) = "0"
                End If
                If chkSQLserverPersist.Checked Then
                    gData(4) = gData(4) & "1"
                Else
                    gData(4) = gData(4) & "0"
                End If

            End If
        End If
        gData(5) = cmbTable.Text
        gData(6) = txtDelimiter.Text
        gData(7) = txtOutputFile.Text
        If chkAppend.Checked Then
            gData(8) = "1"
        Else
            gData(8) = "0"
        End If
        If chkUseBCP.Checked Then
            gData(9) = "1"
        Else
            gData(9) = "0"
        End If
        If chkNativeMode.Checked Then
            gData(10) = "1"
        Else
            gData(10) = "0"
        End If

        If chkTrustedConnection.Checked Then
            gData(11) = "1"
        Else
            gData(11) = "0"
        End If

        If chkDisableLogging.Checked Then
            gData(12) = "1"
        Else
            gData(12) = "0"
        End If

        If chkUseQuery.Checked Then
            gData(13) = "1"
        Else
            gData(13) = "0"
        End If
        ' Line breaks are flattened to single spaces, presumably to keep the query on one line in
        ' the stored slot. Load reverses this by turning every space back into a line break.
        gData(14) = rtQuery.Text.Replace(vbCrLf, " ")


        ' When neither table nor SQL export is checked, "B" is stored, which Load maps back to the
        ' Both option.
        If optExportTable.Checked Then
            gData(15) = "T"
        ElseIf optExportSQL.Checked Then
            gData(15) = "S"
        Else
            gData(15) = "B"
        End If

        If navDBsql.SelectedPage.Text = "ODBC" Then
            gData(16) = cmbDSN2.Text
            gData(17) = ""
            gData(18) = txtUsername2.Text
            gData(19) = txtPassword2.Text & PWIDENT
            gData(20) = txtDatabase2.Text
        Else
            gData(16) = txtSQLexportServer.Text
            gData(17) = txtSQLexportDatabase.Text
            gData(18) = txtSQLexportUsername.Text
            gData(19) = txtSQLexportPassword.Text & PWIDENT
            If chkSQLexportTrusted.Checked Then
                gData(20) = "1"
            Else
                gData(20) = "0"
            End If
            If chkSQLexportPersist.Checked Then
                gData(20) = gData(20) & "1"
            Else
                gData(20) = gData(20) & "0"
            End If

        End If
        gData(28) = cmbTable2.Text

#Region "Export Options"

        If chkEnableTable.Checked Then
            gData(21) = "1"
        Else
            gData(21) = ""
        End If
        gData(22) = cmbVarTable.Text

        If chkEnableIndex.Checked Then
            gData(23) = "1"
        Else
            gData(23) = ""
        End If

#End Region

        gData(24) = cmbVarIndex.Text
        gData(25) = txtIndexFilter.Text
        ' Captions are stored in upper case because Load's Select Case compares against "ODBC",
        ' "SQL SERVER" and "MICROSOFT SQL SERVER". A page caption must upper-case to exactly these
        ' strings to round-trip.
        gData(26) = navDBsql.SelectedPage.Text.ToUpper
        gData(27) = navDBtable.SelectedPage.Text.ToUpper

        If chkIfNotExist.Checked Then
            gData(29) = "1"
        Else
            gData(29) = "0"
        End If
        If chkIncludeTable.Checked Then
            gData(30) = "1"
        Else
            gData(30) = "0"
        End If
        If chkIncludeIndex.Checked Then
            gData(31) = "1"
        Else
            gData(31) = "0"
        End If

        ' Setting DialogResult closes a modally shown form and reports OK to the caller, with
        ' gData already filled.
        Me.DialogResult = Windows.Forms.DialogResult.OK
#End Region

    End Sub

#End Region
End Class
