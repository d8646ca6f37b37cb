' Fills three combo boxes with table, view and stored-procedure names read from a SQL Server
' database, using connection settings taken from the form's text boxes and check boxes. It also
' keeps related controls enabled or disabled to match their check boxes. The browse button is the
' only shown caller of LoadDatabaseInfo, which opens one connection, runs three queries in turn
' and keeps each box's previous choice when it is still listed. The icon MouseDown handlers focus
' the matching input before showing the shared gCMmain menu at the click point.
Partial Public Class frmCommandScriptObject
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Reloads all three lists in one pass. A failed query shows its error and the later queries
    ''' still run, but a failed Open skips all of them.
    ''' </summary>
    Private Sub LoadDatabaseInfo()
        ' Created before the Try so the Finally block can reach it and close the connection
        ' whichever step fails.
        Dim oScripting As New DatabaseSQLSERVERexport
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The current texts are saved before the boxes are cleared, because clearing loses
            ' them; after the reload they decide which entry is selected.
            Dim tblOld As String = cmbTable.Text
            Dim viwOld As String = cmbView.Text
            Dim spOld As String = cmbSPlist.Text
            cmbTable.Items.Clear()
            cmbView.Items.Clear()
            cmbSPlist.Items.Clear()
            cmbTable.Text = ""
            cmbView.Text = ""
            cmbSPlist.Text = ""
            oScripting.Server = txtSQLexportServer.Text
            oScripting.Username = txtSQLexportUsername.Text
            oScripting.Password = txtSQLexportPassword.Text
            oScripting.Database = txtSQLexportDatabase.Text
            ' When this is set, the exporter is told to use the logon identity; the user name and
            ' password above are still copied either way.
            oScripting.UseLogonIdentity = chkSQLexportTrusted.Checked
            oScripting.PersisSecurityInfo = chkSQLexportPersist.Checked
            oScripting.isInteractive = True
            If oScripting.Open Then
                If oScripting.Query("$|q {mRu~Re%2}zlzux|t") Then
                    ' Each call to Read.Read advances to the next row until none is left.
                    ' Appending "" makes a null column value an empty string instead of failing
                    ' the add.
                    While oScripting.Read.Read
                        cmbTable.Items.Add(oScripting.Read("Table") & "")
                    End While
                    ' For example, if "Orders" was chosen before and is still listed, it stays
                    ' selected. If it is gone, or nothing was chosen, the first name is shown. An
                    ' empty result leaves the text blank.
                    If cmbTable.Items.Count > 0 Then
                        If tblOld <> "" And cmbTable.Items.Contains(tblOld) Then
                            cmbTable.Text = tblOld
                        Else
                            cmbTable.Text = cmbTable.Items.Item(0)
                        End If
                    End If
                Else
                    MessageBox.Show(oScripting.ErrorMessage, " sRB {pQ~PeS}~S%7ts]rkapzfe", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Views are read over the same open connection with the same selection rule, even
                ' when the table query failed.
                If oScripting.Query(" xL{l$xP|xqyRzj") Then
                    While oScripting.Read.Read
                        cmbView.Items.Add(oScripting.Read("View") & "")
                    End While
                    If cmbView.Items.Count > 0 Then
                        If viwOld <> "" And cmbView.Items.Contains(viwOld) Then
                            cmbView.Text = viwOld
                        Else
                            cmbView.Text = cmbView.Items.Item(0)
                        End If
                    End If
                Else
                    MessageBox.Show(oScripting.ErrorMessage, "/ tQf$@2mB$z~ipRRzj", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' Stored procedures are listed from the "Name" column, with the same selection
                ' rule as the tables and views.
                If oScripting.Query("/ tQf$w-~k-or@ug}z") Then
                    While oScripting.Read.Read
                        cmbSPlist.Items.Add(oScripting.Read("Name") & "")
                    End While
                    If cmbSPlist.Items.Count > 0 Then
                        If spOld <> "" And cmbSPlist.Items.Contains(spOld) Then
                            cmbSPlist.Text = spOld
                        Else
                            cmbSPlist.Text = cmbSPlist.Items.Item(0)
                        End If
                    End If
                Else
                    MessageBox.Show(oScripting.ErrorMessage, "/ tQf$w-~k-or@ug}z", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                ' The connection could not be opened, so all three lists stay empty with blank
                ' text.
                MessageBox.Show(oScripting.ErrorMessage, " @{nxk%|$nJR~r'", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' An exception part-way through keeps whatever items were added before it.
            MessageBox.Show(ex.Message, " @{nxk%}$rR~tSKZ[", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Cursor = Cursors.Default
            ' Errors from Close are ignored so they cannot replace the message already shown or
            ' escape the Finally block.
            Try
                oScripting.Close()
            Catch ex As Exception
            End Try
            oScripting = Nothing
        End Try
    End Sub

    Private Sub chkSQLexportTrusted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSQLexportTrusted.CheckedChanged
        ' While trusted logon is checked, the user name and password labels, icons and inputs are
        ' disabled; unchecking enables them again.
        lblSQLexportUsername.Enabled = Not chkSQLexportTrusted.Checked
        lblSQLexportPassword.Enabled = Not chkSQLexportTrusted.Checked
        picSQLexportUsername.Enabled = Not chkSQLexportTrusted.Checked
        picSQLexportPassword.Enabled = Not chkSQLexportTrusted.Checked
        txtSQLexportUsername.Enabled = Not chkSQLexportTrusted.Checked
        txtSQLexportPassword.Enabled = Not chkSQLexportTrusted.Checked
    End Sub

    Private Sub cmdBrowseTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseTable.Click
        LoadDatabaseInfo()
    End Sub

    Private Sub chkEnableStoredProcedure_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableStoredProcedure.CheckedChanged
        ' Each Enable check box switches its matching navigator on or off directly, with no reload
        ' of the list.
        navSPlist.Enabled = chkEnableStoredProcedure.Checked
    End Sub

    Private Sub chkEnableView_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableView.CheckedChanged
        navView.Enabled = chkEnableView.Checked
    End Sub

    Private Sub chkEnableTable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableTable.CheckedChanged
        navTable.Enabled = chkEnableTable.Checked
    End Sub

    Private Sub picSQLexportDatabase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportDatabase.MouseDown
        ' The input gets focus before the menu opens, so the menu appears with that box already
        ' focused.
        txtSQLexportDatabase.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSQLexportPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportPassword.MouseDown
        txtSQLexportPassword.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSQLexportServer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportServer.MouseDown
        txtSQLexportServer.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSQLexportUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLexportUsername.MouseDown
        txtSQLexportUsername.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picTable_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTable.MouseDown
        cmbTable.Focus()
        ' Setting the selection length to zero clears any highlighted text that focusing the combo
        ' box may leave, before the menu is shown.
        cmbTable.SelectionLength = 0
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picView.MouseDown
        cmbView.Focus()
        cmbView.SelectionLength = 0
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSPlist_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSPlist.MouseDown
        cmbSPlist.Focus()
        cmbSPlist.SelectionLength = 0
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
