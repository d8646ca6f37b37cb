''' <summary>
''' Runs a dialog that edits the settings of one FTP listing command, stored as one delimited
''' string. On load it fills the handle list from gDatabasePresets and fills the fields from the
''' values already split into garrData. When OK is pressed it checks the required fields. It then
''' writes all sixteen values back into gData in the same order. The proxy type combo shows or hides
''' the proxy fields, and small picture boxes beside each field focus that field and open one shared
''' context menu.
''' </summary>
Public Class frmCommandFTPlist
    ''' <summary>
    ''' Starts as an empty menu and is replaced in Load by the result of ContextPopupMenu. Every
    ''' picture-box handler shows this one instance, so it must be assigned before any of them can
    ''' usefully run.
    ''' </summary>
    Private myPopup As New ContextMenuStrip()

    Private Sub frmCommandFTPlist_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim tmpDBP As Object
        With Me

            ' Clearing first keeps the handle list from holding duplicate names if the list is
            ' filled more than once.
            .cmbHandle.Items.Clear()

            'Handle
            For Each tmpDBP In gDatabasePresets
                ' Items are typed Object, so dbName is resolved late at run time, and each preset
                ' needs a dbName member.
                .cmbHandle.Items.Add(tmpDBP.dbName)
            Next

            'Proxy Type
            .cmbProxyType.Text = "None"

            'load the command properties from the gData
            If garrData(0) <> "" Then .cmbHandle.Text = garrData(0)
            .txtHostname.Text = garrData(1)
            If garrData(2) <> "" Then .txtPort.Text = garrData(2)
            .txtUsername.Text = garrData(3)
            .txtPassword.Text = garrData(4)
            .txtRootPath.Text = garrData(5)
            ' Stored flags are "1" or "0". CInt("1") gives 1, which converts to True, and "0"
            ' gives False.
            If garrData(6) <> "" Then .chkIncludeSubdir.Checked = CInt(garrData(6))
            If garrData(7) <> "" Then .txtSearchPattern.Text = garrData(7)
            If garrData(8) <> "" Then .txtTimeout.Text = garrData(8)
            If garrData(9) <> "" Then .chkPassive.Checked = CInt(garrData(9))
            If garrData(10) <> "" Then .chkUseControlAddress.Checked = CInt(garrData(10))

            'proxy type
            If garrData(11) <> "" Then 'to prevent add an empty value
                ' A stored proxy type is used only if it matches an item in the list. Any other
                ' value leaves the "None" set above.
                If .cmbProxyType.Items.Contains(garrData(11)) Then .cmbProxyType.Text = garrData(11)
            End If

            .txtProxyHost.Text = garrData(12)
            ' Proxy fields are filled even when the proxy type hides them, so hidden values are
            ' kept and saved again on OK.
            If garrData(13) <> "" Then .txtProxyPort.Text = garrData(13)
            .txtProxyUsername.Text = garrData(14)
            .txtProxyPassword.Text = garrData(15)
        End With
        ' The menu is built after the fields are filled, so the picture-box handlers use the real
        ' menu, not the empty one from the field declaration.
        myPopup = ContextPopupMenu()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Checks run in order from handle, hostname and port to root path and search pattern. Only
        ' the first empty field is marked, and its page is brought forward. Exiting early leaves
        ' DialogResult unset, so the dialog stays open. A field that passes has its error mark
        ' cleared, which removes marks left from an earlier failed click.
        With Me
            If .cmbHandle.Text = "" Then
                .ErrorProvider1.SetError(.cmbHandle, "Destination handle not configured!")
                Exit Sub
            Else
                .ErrorProvider1.SetError(.cmbHandle, "")
            End If
            'FTP server
            If .txtHostname.Text = "" Then
                ' The hostname and port checks switch to the FTP server page so the marked control
                ' can be seen.
                .navMain.SelectedPage = Me.pageFTPserver
                .ErrorProvider1.SetError(.txtHostname, "Hostname not configured!")
                Exit Sub
            Else
                .ErrorProvider1.SetError(.txtHostname, "")
            End If
            If .txtPort.Text = "" Then
                .navMain.SelectedPage = Me.pageFTPserver
                .ErrorProvider1.SetError(.txtPort, "txtPort not configured!")
                Exit Sub
            Else
                .ErrorProvider1.SetError(.txtPort, "")
            End If
            'Source
            If .txtRootPath.Text = "" Then
                .navMain.SelectedPage = Me.pageSource
                .ErrorProvider1.SetError(.txtRootPath, "Root Path not configured!")
                Exit Sub
            Else
                .ErrorProvider1.SetError(.txtRootPath, "")
            End If
            If .txtSearchPattern.Text = "" Then
                .navMain.SelectedPage = Me.pageSource
                .ErrorProvider1.SetError(.txtSearchPattern, "Search Pattern not configured!")
                Exit Sub
            Else
                .ErrorProvider1.SetError(.txtSearchPattern, "")
            End If
            'end of checks of empty required fields



            'add all parts of gData here

            'handle: garrData(0)
            gData = .cmbHandle.Text & "]|["
            'hostname: garrData(1)
            gData = gData & .txtHostname.Text & "]|["
            'port:  garrData(2)
            gData = gData & .txtPort.Text & "]|["
            'user:  garrData(3)
            gData = gData & .txtUsername.Text & "]|["
            'pw: DO wrap password with pwcrypt label garrData(4)
            gData = gData & .txtPassword.Text & "_$PW$_]|["
            'root path: garrData(5)
            gData = gData & .txtRootPath.Text & "]|["
            'include subdir  garrData(6)
            If .chkIncludeSubdir.Checked = True Then
                ' Checkboxes are written as "1" or "0", matching the CInt reading in Load.
                gData = gData & "1" & "]|["
            Else
                gData = gData & "0" & "]|["
            End If
            'search pattern: garrData(7)
            gData = gData & .txtSearchPattern.Text & "]|["
            'TimeOut: garrData(8)
            gData = gData & .txtTimeout.Text & "]|["
            'passive  garrData(9)
            If .chkPassive.Checked = True Then
                gData = gData & "1" & "]|["
            Else
                gData = gData & "0" & "]|["
            End If
            'useCA:  garrData(10)
            If .chkUseControlAddress.Checked = True Then
                gData = gData & "1" & "]|["
            Else
                gData = gData & "0" & "]|["
            End If
            'proxy type:    garrData(11)
            gData = gData & .cmbProxyType.Text & "]|["
            'proxy host: garrData(12)
            gData = gData & .txtProxyHost.Text & "]|["
            'proxy port:    garrData(13)
            gData = gData & .txtProxyPort.Text & "]|["
            'proxy user:    garrData(14)
            gData = gData & .txtProxyUsername.Text & "]|["
            'DO wrap password with pwcrypt label
            'proxy pw:  garrData(15)
            gData = gData & .txtProxyPassword.Text & "_$PW$_"

            ' Setting DialogResult on a modal dialog closes it. This is reached only after every
            ' required field has passed.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' gData is not touched, so the caller sees the value it had before the dialog opened.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmbProxyType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbProxyType.SelectedIndexChanged
        With Me
            ' Each case sets the picture, text box and label of all four proxy fields, so the
            ' result does not depend on the previous selection. A text matching no case leaves
            ' visibility as it was. Hiding a field does not clear its text.
            Select Case .cmbProxyType.Text
                Case "None"
                    .picProxyHost.Visible = False
                    .txtProxyHost.Visible = False
                    .lblProxyHost.Visible = False

                    .picProxyPort.Visible = False
                    .txtProxyPort.Visible = False
                    .lblProxyPort.Visible = False
                    .picProxyUsername.Visible = False
                    .txtProxyUsername.Visible = False
                    .lblProxyUsername.Visible = False
                    .picProxyPassword.Visible = False
                    .txtProxyPassword.Visible = False
                    .lblProxyPassword.Visible = False
                ' Socks V4 shows host, port and username but not password.
                Case "Socks V4"
                    .picProxyHost.Visible = True
                    .txtProxyHost.Visible = True
                    .lblProxyHost.Visible = True
                    .picProxyPort.Visible = True
                    .txtProxyPort.Visible = True
                    .lblProxyPort.Visible = True
                    .picProxyUsername.Visible = True
                    .txtProxyUsername.Visible = True
                    .lblProxyUsername.Visible = True
                    .picProxyPassword.Visible = False
                    .txtProxyPassword.Visible = False
                    .lblProxyPassword.Visible = False
                Case "Socks V5", "SITE Hostname", "USER", "HTTP Connect"
                    .picProxyHost.Visible = True
                    .txtProxyHost.Visible = True
                    .lblProxyHost.Visible = True
                    .picProxyPort.Visible = True
                    .txtProxyPort.Visible = True
                    .lblProxyPort.Visible = True
                    .picProxyUsername.Visible = True
                    .txtProxyUsername.Visible = True
                    .lblProxyUsername.Visible = True
                    .picProxyPassword.Visible = True
                    .txtProxyPassword.Visible = True
                    .lblProxyPassword.Visible = True
                ' OPEN and Pipe show only host and port.
                Case "OPEN", "Pipe"
                    .picProxyHost.Visible = True
                    .txtProxyHost.Visible = True
                    .lblProxyHost.Visible = True
                    .picProxyPort.Visible = True
                    .txtProxyPort.Visible = True
                    .lblProxyPort.Visible = True
                    .picProxyUsername.Visible = False
                    .txtProxyUsername.Visible = False
                    .lblProxyUsername.Visible = False
                    .picProxyPassword.Visible = False
                    .txtProxyPassword.Visible = False
                    .lblProxyPassword.Visible = False
            End Select
        End With
    End Sub
    'these pictureboxes are used to invoke the clipboard options

    Private Sub picHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHandle.MouseDown
        ' The paired field gets focus before the shared menu opens, the same as in the other
        ' picture-box handlers.
        cmbHandle.Focus()
        ' Focusing a combo box can select its text, so the selection is cleared before the menu
        ' appears.
        cmbHandle.SelectionLength = 0
        ' e.Location is relative to the picture box that was clicked, and it is passed with that
        ' control, so the menu opens where the mouse was pressed.
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picHostname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHostname.MouseDown
        ' Each handler below follows the same pattern: focus the paired field, then show the same
        ' menu at the click point. They differ only in which field gets focus.
        txtHostname.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown
        txtPassword.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picPort_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPort.MouseDown
        txtPort.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picProxyHost_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyHost.MouseDown
        txtProxyHost.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picProxyPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyPassword.MouseDown
        ' The proxy picture boxes are hidden along with their fields, so these handlers can run
        ' only when the proxy type shows that field.
        txtProxyPassword.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picProxyPort_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyPort.MouseDown
        txtProxyPort.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picProxyUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picProxyUsername.MouseDown
        txtProxyUsername.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picRootPath_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRootPath.MouseDown
        txtRootPath.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picSearchPattern_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSearchPattern.MouseDown
        txtSearchPattern.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        txtTimeout.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown
        ' As with the other handlers, nothing is changed here beyond focus, so any change to the
        ' field comes from the menu items.
        txtUsername.Focus()
        myPopup.Show(DirectCast(sender, Control), e.Location)
    End Sub
End Class
