' Load, confirm and close handlers for an XML export dialog that exchanges its settings with the
' caller through the shared gData string array. Load copies gData into the controls, picks the
' data-source page from gData(6) and opens the internal connection, while OK validates the fields
' and writes the same slots back. The slots are 0–3 for the ODBC DSN, user, password and database,
' 4 for the output file, 5 for the output configuration key, 6 for the page text, and 7–12 for the
' SQL Server settings. Closing the form closes the internal connection.
Partial Public Class frmCommandXMLexport
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub frmCommandXMLexport_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The reference is cleared after closing, so it is Nothing even when no connection was
        ' ever opened.
        If xmlInternal Is Nothing = False Then
            xmlInternal.Connection.Close()
        End If
        xmlInternal = Nothing

    End Sub

    Private Sub frmCommandXMLexport_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        With Me
            .txtXMLOutputFile.Text = gData(4)
            'SELECT SOURCEindex OUTPUT CONFIG
            Dim outputConfig As String
            ' Items are expected as "key:description", so a saved key like "3" is found by
            ' searching for "3:". A saved key also locks the combo. With no key, the first item is
            ' chosen.
            If gData(5) <> "" Then
                For Each outputConfig In cmbOutputConfiguration.Items
                    If outputConfig.Contains(gData(5) & ":") Then
                        cmbOutputConfiguration.Text = outputConfig
                        cmbOutputConfiguration.Enabled = False
                        Exit For
                    End If
                Next
            ElseIf cmbOutputConfiguration.Items.Count > 0 Then
                cmbOutputConfiguration.SelectedIndex = 0
            End If
        End With

        ' An empty or unknown source type falls back to the ODBC page.
        Select Case gData(6)
            Case "ODBC_DataSet"
                navDataSource.SelectedPage = pageODBC
            Case "SQL_SERVER_Dataset_SQL"
                navDataSource.SelectedPage = pageSQL
            Case Else
                navDataSource.SelectedPage = pageODBC
        End Select

        ' The source type picks the loading work: DSNs for ODBC, stored fields plus an xmlExternal
        ' instance for SQL Server, or the ID list otherwise.
        Select Case gData(6)
            'IF ITS A SQL SERVER
            Case "ODBC_DataSet"
                Call LoadDSN()
            Case "SQL_SERVER_Dataset_SQL"
                With Me
                    .txtSQLserver.Text = gData(7)
                    .txtSQLcatalog.Text = gData(8)
                    .txtSQLusername.Text = gData(9)
                    .txtSQLpassword.Text = gData(10)
                    ' CBool reads back the "True"/"False" text that cmdOk_Click stores.
                    If gData(11) <> "" Then .chkSQLserverUseLogon.Checked = CBool(gData(11))
                    If gData(12) <> "" Then .chkSQLserverPersist.Checked = CBool(gData(12))
                End With
                xmlExternal = New DatabaseSQLSERVERxml
            Case Else
                'called from manage configration
                LoadIDlist()
        End Select
        ' If the internal connection fails to open, the ODBC defaults below are not applied.
        If OpenInternal(True) = False Then Exit Sub

        With Me
            'defaults
            If gData(0) <> "" Then
                ' A DSN that is no longer in the list is ignored rather than typed in.
                If .cmbDSN.Items.Contains(gData(0)) Then
                    .cmbDSN.Text = gData(0)
                End If
            End If

            ' ODBC fields are filled whatever page is shown, so switching pages keeps them.
            .txtODBCusername.Text = gData(1)
            .txtODBCpassword.Text = gData(2)
            .txtODBCdatabase.Text = (gData(3))
        End With
    End Sub


    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        With Me
            ' Each check returns at the first failure, and DialogResult stays unset so the dialog
            ' remains open.
            If .txtXMLOutputFile.Text = "" Then
                .ErrorProvider1.SetError(.txtXMLOutputFile, ("txtXMLOutputFile may not be empty."))
                Exit Sub
            End If


            'added v7.6.9 to show I have saved config when I am browsing.
            With Me
                .ErrorProvider1.SetError(.txtXMLOutputFile, "")
                If .cmbOutputConfiguration.Text = "" Then
                    .ErrorProvider1.SetError(.cmbOutputConfiguration, ("cmbOutputConfiguration may not be empty."))
                    Exit Sub
                Else
                    .ErrorProvider1.SetError(.cmbOutputConfiguration, "")
                End If

                ' Validation keys on the page Text, which must equal the same strings that Load's
                ' Select Case compares against gData(6).
                If .navDataSource.SelectedPage.Text = "ODBC_DataSet" Then
                    If .cmbDSN.Text = "" Then
                        .ErrorProvider1.SetError(.cmbDSN, ("cmbDSN may not be empty."))
                        Exit Sub
                    Else
                        .ErrorProvider1.SetError(.cmbDSN, "")
                    End If
                ElseIf .navDataSource.SelectedPage.Text = "SQL_SERVER_Dataset_SQL" Then
                    If .txtSQLserver.Text = "" Then
                        .ErrorProvider1.SetError(.txtSQLserver, ("txtSQLserver may not be empty."))
                        Exit Sub
                    Else
                        .ErrorProvider1.SetError(.txtSQLserver, "")
                    End If

                    If .txtSQLcatalog.Text = "" Then
                        .ErrorProvider1.SetError(.txtSQLcatalog, ("SQL server catalog may not be empty."))
                        Exit Sub
                    Else
                        .ErrorProvider1.SetError(.txtSQLcatalog, "")
                    End If

                End If
            End With
            ' ReDim without Preserve drops the old contents and gives 13 slots, 0 to 12.
            ReDim gData(12)
            gData(0) = cmbDSN.Text
            gData(1) = txtODBCusername.Text
            gData(2) = txtODBCpassword.Text
            gData(3) = txtODBCdatabase.Text
            gData(4) = txtXMLOutputFile.Text
            ' Only the key before the first colon is saved, e.g. "3:Default" becomes "3", matching
            ' what Load searches for.
            gData(5) = cmbOutputConfiguration.Text.Split(":")(0)
            gData(6) = .navDataSource.SelectedPage.Text

            'SQL SERVER configs
            gData(7) = .txtSQLserver.Text
            gData(8) = .txtSQLcatalog.Text
            gData(9) = .txtSQLusername.Text
            gData(10) = .txtSQLpassword.Text
            ' Booleans are stored as text so the whole array stays String.
            If .chkSQLserverUseLogon.Checked = True Then
                gData(11) = CStr(True)
            Else
                gData(11) = CStr(False)
            End If
            If .chkSQLserverPersist.Checked = True Then
                gData(12) = CStr(True)
            Else
                gData(12) = CStr(False)
            End If

            ' Setting DialogResult on a modally shown form closes it and reports OK to the caller,
            ' which can then read gData.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End With
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' Let the dialog know the answer to this question was no.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
