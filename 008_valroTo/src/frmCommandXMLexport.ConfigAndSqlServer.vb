' Runs the export-configuration step of the form. The configuration button checks the fields the
' selected data-source page needs. If xmlExternal is not open, it packs the connection fields into
' an array for OpenExternal. It then calls LoadInternal, shows frmXMLconfiguration and calls
' SaveInternal only on OK. Each click ends by closing xmlExternal's connection and replacing it
' with a new DatabaseSQLSERVERxml.
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb
Imports ixvolorDatafile

Partial Public Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmdXMLconfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXMLconfig.Click

        Dim arr() As String

        ' Only the ODBC and SQL server pages are checked, and any other page passes through
        ' unchecked. The ODBC page needs a configuration name; the SQL page needs a server, then a
        ' catalog.
        Select Case navDataSource.SelectedPage.Text
            Case "Microsoft ODBC data source"
                If cmbOutputConfiguration.Text = "" Then
                    MessageBox.Show("Name your configuration", "Unnamed configuration", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
            Case "Microsoft SQL server"

                If txtSQLserver.Text = "" Then
                    MessageBox.Show("Enter the name of a valid SQL server", "SQL server not found", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If

                If txtSQLcatalog.Text = "" Then
                    MessageBox.Show("Enter the name of a valid database", "Database not valid", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                End If
        End Select

        If Not xmlExternal.IsOpen Then

            ' Indices run 0 to 13, and slots 0, 5 and 6 stay Nothing, so OpenExternal must read
            ' each field by its fixed position.
            ReDim arr(13)

            arr(1) = cmbDSN.Text
            arr(2) = txtODBCusername.Text
            arr(3) = txtODBCpassword.Text
            arr(4) = txtODBCdatabase.Text
            arr(7) = navDataSource.SelectedPage.Text
            arr(8) = txtSQLserver.Text
            arr(9) = txtSQLcatalog.Text
            arr(10) = txtSQLusername.Text
            arr(11) = txtSQLpassword.Text

            If chkSQLserverUseLogon.Checked Then
                ' The Boolean goes into the String array as its text, "True" or "False".
                arr(12) = True
            Else
                arr(12) = False
            End If

            If chkSQLserverPersist.Checked Then
                arr(13) = True
            Else
                arr(13) = False
            End If

            ' On failure the sub leaves before LoadInternal, so no dialog opens and xmlExternal is
            ' not replaced.
            If Not OpenExternal(arr) Then
                MessageBox.Show("Unable to connect to SQL server with supplied information. Error: " & xmlExternal.ErrorMessage, "Connection failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

        End If

        LoadInternal()

        Dim frm As New frmXMLconfiguration
        frm.Text = "Export configuration ID=" & xmlDatabaseID.ToString() & " - " & xmlDatabaseDESC
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Cancelling the dialog skips the save, but the connection below is still closed.
            SaveInternal()
        End If

        frm.Dispose()

        ' Because xmlExternal is replaced after closing, the next click's IsOpen check runs
        ' against a new object, not the one used here.
        If xmlExternal.IsOpen Then
            xmlExternal.Connection.Close()
        End If

        xmlExternal = New DatabaseSQLSERVERxml

    End Sub

    Private Sub picSQLserver_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLserver.MouseDown
        txtSQLserver.Focus()
        ' Opens the context menu at the click point within the picture box. The other three
        ' picture handlers do the same for their own fields.
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picSQLcatalog_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLcatalog.MouseDown
        txtSQLcatalog.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picSQLpassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLpassword.MouseDown
        txtSQLpassword.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picSQLusername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSQLusername.MouseDown
        txtSQLusername.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' With logon checked, the credential fields and the persist option are all
    ''' disabled.
    ''' </summary>
    Private Sub chkSQLserverUseLogon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSQLserverUseLogon.CheckedChanged
        ' Unchecking enables the same controls again, including both picture boxes and the
        ' username label.
        picSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        picSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked

        txtSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        txtSQLpassword.Enabled = Not chkSQLserverUseLogon.Checked
        lblSQLusername.Enabled = Not chkSQLserverUseLogon.Checked
        chkSQLserverPersist.Enabled = Not chkSQLserverUseLogon.Checked

    End Sub

End Class
