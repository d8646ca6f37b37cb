' Holds the export dialog's form-level behaviour: it fills both DSN combo boxes from the ODBC
' driver manager, shows or enables the table, query, BCP and ODBC inputs according to the
' checkboxes, and picks the output file. Several handlers write the same controls: cmdBrowseTables
' and the delimiter row are each set from the other checkboxes' current values, so their state
' follows whichever checkbox changed last. Each picture beside an input moves focus to that input,
' then opens the shared context menu modCommon.gCMmain at the click point. Cancel ends the dialog
' with DialogResult.Cancel.
Partial Public Class frmCommandExportTable
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Setting DialogResult on a form shown modally closes it, so no explicit Close call is
        ' needed.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#Region "Connect to Database"

    ''' <summary>
    ''' Releases the ODBC environment handle that LoadDSN allocates; its Short return is the ODBC
    ''' status code and is ignored here.
    ''' </summary>
    Private Declare Function SQLFreeEnv Lib "odbc32.dll" (ByVal henv As IntPtr) As Short

    'Load dsn
    Private Sub LoadDSN()
        'Connection variables
        Dim iLENDescription As Short
        ' Fixed 1024-character buffers are passed to the API, which writes the name into them and
        ' reports the real length separately.
        Dim sDSN As String
        Dim sDescription As String
        Dim iLENDSN As Short, iReturn As Short
        ' Environment handle shared by every SQLDataSources call in the loop and released once at
        ' the end.
        Dim iEnv As IntPtr
        'Clear lists
        cmbDSN.Items.Clear()
        ' Both combo boxes get the same DSN list, so they are cleared together; on an allocation
        ' failure they stay empty.
        cmbDSN2.Items.Clear()
        'error?
        If SQLAllocEnv(iEnv) = -1 Then Exit Sub
        ' iReturn starts at zero, so the first fetch always runs; each pass asks for the next data
        ' source until the call stops returning success.
        Do While iReturn = SQL_SUCCESS
            'Get next source
            sDSN = Space(1024)
            sDescription = Space(1024)
            iReturn = SQLDataSources(iEnv, SQL_FETCH_NEXT, sDSN, 1024, iLENDSN, sDescription, 1024, iLENDescription)
            ' Trims the buffers to the reported lengths, e.g. a DSN "Sales" gives iLENDSN = 5 and
            ' the 1024-space buffer becomes "Sales".
            sDSN = sDSN.Substring(0, iLENDSN)
            sDescription = sDescription.Substring(0, iLENDescription)
            'Fill comboboxes
            If sDSN <> Space(iLENDSN) Then
                cmbDSN.Items.Add(sDSN)
                cmbDSN2.Items.Add(sDSN)
            End If
        Loop
        ' Reached after the loop ends, whichever non-success code ended it.
        SQLFreeEnv(iEnv)
    End Sub
#End Region

#Region "Controls"
    ''' <summary>
    ''' A trusted connection needs no BCP credentials, so the username and password row (label,
    ''' picture and text box) is disabled while it is checked.
    ''' </summary>
    Private Sub chkTrustedConnection_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTrustedConnection.CheckedChanged
        lblU.Enabled = Not chkTrustedConnection.Checked
        picUsernameBCP.Enabled = Not chkTrustedConnection.Checked
        txtUsernameBCP.Enabled = Not chkTrustedConnection.Checked
        lblP.Enabled = Not chkTrustedConnection.Checked
        picPasswordBCP.Enabled = Not chkTrustedConnection.Checked
        txtPasswordBCP.Enabled = Not chkTrustedConnection.Checked
    End Sub

    ''' <summary>
    ''' BCP and ODBC use separate panels, so exactly one of panelBCP and panelODBC is visible.
    ''' </summary>
    Private Sub chkUseBCP_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseBCP.CheckedChanged
        If chkUseBCP.Checked Then
            'Show panel
            panelBCP.Visible = True
            panelODBC.Visible = False
            ' Under BCP the delimiter row is shown only when native mode is off, the same rule
            ' chkNativeMode_CheckedChanged applies.
            lblDelimiter.Visible = Not chkNativeMode.Checked
            picDelimiter.Visible = Not chkNativeMode.Checked
            txtDelimiter.Visible = Not chkNativeMode.Checked
        Else
            panelBCP.Visible = False
            panelODBC.Visible = True
            ' The ODBC path always shows the delimiter, whatever chkNativeMode holds.
            lblDelimiter.Visible = True
            picDelimiter.Visible = True
            txtDelimiter.Visible = True
        End If
        ' Table browsing, the append option and native mode depend only on the BCP box here;
        ' chkNativeMode is offered only with BCP, chkAppend only without it.
        cmdBrowseTables.Enabled = Not chkUseBCP.Checked
        chkAppend.Visible = Not chkUseBCP.Checked
        chkNativeMode.Visible = chkUseBCP.Checked
    End Sub

    ''' <summary>
    ''' A query replaces the table name, so the table row and the query editor are enabled as
    ''' opposites.
    ''' </summary>
    Private Sub chkUseQuery_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUseQuery.CheckedChanged
        lblTable.Enabled = Not chkUseQuery.Checked
        picTable.Enabled = Not chkUseQuery.Checked
        cmbTable.Enabled = Not chkUseQuery.Checked
        ' Browsing tables is allowed only when neither the query nor BCP is in use.
        If chkUseQuery.Checked Then
            cmdBrowseTables.Enabled = False
        Else
            'enable table browse only without bcp
            cmdBrowseTables.Enabled = Not chkUseBCP.Checked
        End If
        rtQuery.Enabled = chkUseQuery.Checked
        picQuery.Enabled = chkUseQuery.Checked
    End Sub

    ''' <summary>
    ''' Native mode has no delimiter, so the delimiter row is hidden while it is checked.
    ''' </summary>
    Private Sub chkNativeMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkNativeMode.CheckedChanged
        lblDelimiter.Visible = Not chkNativeMode.Checked
        picDelimiter.Visible = Not chkNativeMode.Checked
        txtDelimiter.Visible = Not chkNativeMode.Checked
    End Sub

    Private Sub cmdBrowseOutputFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowseOutputFile.Click
        ' Reuses the form's SaveFileDialog, restricting the list to .txt files or all files.
        With Me.SaveFileDialog
            .Filter = "File|*.txt|All|*.*"
            'Set path and default name
            If txtOutputFile.Text <> "" And Not txtOutputFile.Text.Contains("|") Then
                .InitialDirectory = System.IO.Path.GetDirectoryName(txtOutputFile.Text)
                .FileName = System.IO.Path.GetFileName(txtOutputFile.Text)
            Else
                'clear
                .FileName = ""
            End If
            ' If the dialog is cancelled, txtOutputFile keeps its previous text.
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                txtOutputFile.Text = .FileName
            End If
        End With
    End Sub

#End Region

#Region "Events"
    ''' <summary>
    ''' Focus moves to the delimiter box first, so it is the active control while the shared menu
    ''' opens at the click point within the picture.
    ''' </summary>
    Private Sub picDelimiter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDelimiter.MouseDown
        txtDelimiter.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picODBCdatabase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picODBCdatabase.MouseDown
        txtODBCdatabase.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    ''' <summary>
    ''' Clearing SelectionLength after focusing stops the combo's text from being left fully
    ''' selected.
    ''' </summary>
    Private Sub picODBCdsn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picODBCdsn.MouseDown
        cmbDSN.Focus()
        cmbDSN.SelectionLength = 0
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picODBCpassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picODBCpassword.MouseDown
        txtODBCpassword.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picODBCusername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picODBCusername.MouseDown
        txtODBCusername.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picOutputFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputFile.MouseDown
        txtOutputFile.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picPasswordBCP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPasswordBCP.MouseDown
        txtPasswordBCP.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picServer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picServer.MouseDown
        txtServer.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    ''' <summary>
    ''' Same pattern as the DSN combo: focus the table combo, drop the selection, then show the
    ''' menu.
    ''' </summary>
    Private Sub picTable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTable.MouseDown
        cmbTable.Focus()
        cmbTable.SelectionLength = 0
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        txtTimeout.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picTimeoutBCP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeoutBCP.MouseDown
        txtTimeoutBCP.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picUsernameBCP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsernameBCP.MouseDown
        txtUsernameBCP.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picQuery_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQuery.MouseDown
        rtQuery.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    ''' <summary>
    ''' The index and table navigator pages are enabled only while their checkboxes are ticked.
    ''' </summary>
    Private Sub chkEnableIndex_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableIndex.CheckedChanged
        navIndex.Enabled = chkEnableIndex.Checked
    End Sub
    Private Sub chkEnableTable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnableTable.CheckedChanged
        navTable.Enabled = chkEnableTable.Checked
    End Sub
    Private Sub picDatabase2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDatabase2.MouseDown
        txtDatabase2.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    ''' <summary>
    ''' Same pattern as picODBCdsn for the second DSN combo, which LoadDSN fills with the same list.
    ''' </summary>
    Private Sub picDSN2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDSN2.MouseDown
        'Show list
        cmbDSN2.Focus()
        cmbDSN2.SelectionLength = 0
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub

    Private Sub picPassword2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword2.MouseDown
        txtPassword2.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picTable2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTable2.MouseDown
        cmbTable2.Focus()
        cmbTable2.SelectionLength = 0
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
    Private Sub picUsername2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsername2.MouseDown
        txtUsername2.Focus()
        modCommon.gCMmain.Show(CType(sender, System.Windows.Forms.Control), e.Location)
    End Sub
#End Region

    ''' <summary>
    ''' Runs whenever Checked changes, whether it turns on or off, and switches the main navigator
    ''' to the table page.
    ''' </summary>
    Private Sub optExportTable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optExportTable.CheckedChanged
        navMain.SelectedPage = pageTable
    End Sub
    ''' <summary>
    ''' Likewise runs on any change of Checked and switches the main navigator to the SQL page.
    ''' </summary>
    Private Sub optExportSQL_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optExportSQL.CheckedChanged
        navMain.SelectedPage = pageSQL
    End Sub
End Class
