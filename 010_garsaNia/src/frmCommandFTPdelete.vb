''' <summary>
''' Edits the settings of an FTP delete command kept in the shared array gData. Load copies slots 0
''' to 14 into the controls. The OK handler checks the required fields, rebuilds gData and writes
''' every control back in the same slot order, while Cancel leaves gData as it was. The proxy type
''' combo decides which proxy fields are shown. Each small picture beside a field focuses that field
''' and opens the shared menu gCMmain, and the caller must fill gData with at least 15 entries
''' before showing the form, because Load reads indexes 0 to 14.
''' </summary>
Public Class frmCommandFTPdelete

    Private Sub frmCommandFTPdelete_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' The default is set before gData is read, so an empty or unlisted stored proxy type falls
        ' back to the none entry.
        Me.cmbProxyType.Text = My.Resources.msgNone

        'populate basic info
        Me.txtHostname.Text = gData(0)
        ' An empty stored port leaves the designer's default in place; slots 6, 7 and 12 follow
        ' the same rule.
        If gData(1) <> "" Then Me.txtPort.Text = gData(1)

        Me.txtUsername.Text = gData(2)
        Me.txtPassword.Text = gData(3)
        Me.txtRootPath.Text = gData(4)

        'other options
        If gData(5) <> "" Then Me.chkIncludeSubdir.Checked = CInt(gData(5))
        If gData(6) <> "" Then Me.txtSearchPattern.Text = gData(6)
        If gData(7) <> "" Then Me.txtTimeout.Text = gData(7)
        ' Flags are saved as 1 or 0, so CInt then CBool turns 0 into False and any other number
        ' into True; a non-numeric string would throw here.
        If gData(8) <> "" Then Me.chkPassive.Checked = CBool(CInt(gData(8)))
        If gData(9) <> "" Then Me.chkUseControlAddress.Checked = CBool(CInt(gData(9)))

        'proxy options
        If gData(10) <> "" Then
            ' Only a type already in the combo's list is accepted, so text from an unknown type
            ' leaves the none default.
            If Me.cmbProxyType.Items.Contains(gData(10)) Then
                Me.cmbProxyType.Text = gData(10)
            End If
        End If

        Me.txtProxyHost.Text = gData(11)
        If gData(12) <> "" Then Me.txtProxyPort.Text = gData(12)
        Me.txtProxyUsername.Text = gData(13)
        Me.txtProxyPassword.Text = gData(14)

    End Sub

    ''' <summary>
    ''' Fields are checked in order: hostname, port, root path, search pattern. The first empty one
    ''' switches navMain to its page, marks the field and exits without setting DialogResult, so the
    ''' dialog stays open. Each Else clears an earlier mark once the field is filled. Timeout and
    ''' proxy fields are not checked. ReDim without Preserve then drops the old contents and gives
    ''' 15 empty slots, 0 to 14, the layout Load expects.
    ''' </summary>
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click


        'do checkings first

        'ftp server tab
        If Me.txtHostname.Text = "" Then
            Me.navMain.SelectedPage = Me.pageFTPserver
            Me.ErrorProvider1.SetError(txtHostname, My.Resources.msgRequired)
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(txtHostname, "")
        End If

        If Me.txtPort.Text = "" Then
            Me.navMain.SelectedPage = Me.pageFTPserver
            Me.ErrorProvider1.SetError(txtPort, My.Resources.msgRequired)
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(txtPort, "")
        End If

        'source tab
        If Me.txtRootPath.Text = "" Then
            Me.navMain.SelectedPage = Me.pageSource
            Me.ErrorProvider1.SetError(txtRootPath, My.Resources.msgRequired)
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(txtRootPath, "")
        End If

        If Me.txtSearchPattern.Text = "" Then
            Me.navMain.SelectedPage = Me.pageSource
            Me.ErrorProvider1.SetError(txtSearchPattern, My.Resources.msgRequired)
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(txtSearchPattern, "")

        End If

        'make array to save data
        ReDim gData(14)

        'ftp server
        gData(0) = Me.txtHostname.Text
        gData(1) = Me.txtPort.Text

        gData(2) = Me.txtUsername.Text
        gData(3) = Me.txtPassword.Text & "" 'to make ensure we dont save nothing

        'source
        gData(4) = Me.txtRootPath.Text

        'other options
        If Me.chkIncludeSubdir.Checked = True Then
            ' The check state is stored as 1 or 0 so that Load can read it back with CInt.
            gData(5) = 1
        Else
            gData(5) = 0
        End If
        gData(6) = Me.txtSearchPattern.Text
        ' Timeout is saved even when empty; on the next open Load then keeps the default.
        gData(7) = Me.txtTimeout.Text
        If Me.chkPassive.Checked = True Then
            gData(8) = 1
        Else
            gData(8) = 0
        End If

        If Me.chkUseControlAddress.Checked = True Then
            gData(9) = 1
        Else
            gData(9) = 0
        End If


        'proxy
        gData(10) = Me.cmbProxyType.Text
        ' Proxy fields are saved even when hidden for the chosen type, so their values survive a
        ' switch of type and back.
        gData(11) = Me.txtProxyHost.Text
        gData(12) = Me.txtProxyPort.Text
        gData(13) = Me.txtProxyUsername.Text
        gData(14) = Me.txtProxyPassword.Text & ""

        ' Setting DialogResult closes the modal dialog and tells the caller that gData now holds
        ' the edited values.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click

        ' gData is not touched here, so the caller keeps the values it passed in.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub


    ''' <summary>
    ''' Each proxy row is a picture, a text box and a label, shown or hidden together. None hides
    ''' all four rows. Other shows host, port and username. USER or the literal "open" shows all
    ''' four. WWW and SITE show only host and port. Any other text leaves visibility as it was.
    ''' </summary>
    Private Sub cmbProxyType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbProxyType.SelectedIndexChanged

        Select Case Me.cmbProxyType.Text

            Case My.Resources.msgNone
                Me.picProxyHost.Visible = False
                Me.txtProxyHost.Visible = False
                Me.lblProxyHost.Visible = False

                Me.picProxyPort.Visible = False
                Me.txtProxyPort.Visible = False
                Me.lblProxyPort.Visible = False

                Me.picProxyUsername.Visible = False
                Me.txtProxyUsername.Visible = False
                Me.lblProxyUsername.Visible = False

                Me.picProxyPassword.Visible = False
                Me.txtProxyPassword.Visible = False
                Me.lblProxyPassword.Visible = False

            Case My.Resources.msgOther
                Me.picProxyHost.Visible = True
                Me.txtProxyHost.Visible = True
                Me.lblProxyHost.Visible = True

                Me.picProxyPort.Visible = True
                Me.txtProxyPort.Visible = True
                Me.lblProxyPort.Visible = True

                Me.picProxyUsername.Visible = True
                Me.txtProxyUsername.Visible = True
                Me.lblProxyUsername.Visible = True

                Me.picProxyPassword.Visible = False
                Me.txtProxyPassword.Visible = False
                Me.lblProxyPassword.Visible = False

            Case My.Resources.msgUSER, "open"
                Me.picProxyHost.Visible = True
                Me.txtProxyHost.Visible = True
                Me.lblProxyHost.Visible = True

                Me.picProxyPort.Visible = True
                Me.txtProxyPort.Visible = True
                Me.lblProxyPort.Visible = True

                Me.picProxyUsername.Visible = True
                Me.txtProxyUsername.Visible = True
                Me.lblProxyUsername.Visible = True

                Me.picProxyPassword.Visible = True
                Me.txtProxyPassword.Visible = True
                Me.lblProxyPassword.Visible = True

            Case My.Resources.msgWWW, My.Resources.msgSITE
                Me.picProxyHost.Visible = True
                Me.txtProxyHost.Visible = True
                Me.lblProxyHost.Visible = True

                Me.picProxyPort.Visible = True
                Me.txtProxyPort.Visible = True
                Me.lblProxyPort.Visible = True

                Me.picProxyUsername.Visible = False
                Me.txtProxyUsername.Visible = False
                Me.lblProxyUsername.Visible = False

                Me.picProxyPassword.Visible = False
                Me.txtProxyPassword.Visible = False
                Me.lblProxyPassword.Visible = False

            Case Else
        End Select
    End Sub

#Region "main mouse down"

    ''' <summary>
    ''' The text box is focused before the menu opens, so it is the active control while gCMmain is
    ''' shown. e.Location is relative to the picture, and passing sender places the menu at the
    ''' click point.
    ''' </summary>
    Private Sub picHostname_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picHostname.MouseDown

        Me.txtHostname.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picPassword_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown

        Me.txtPassword.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picPort_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picPort.MouseDown

        Me.txtPort.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' The proxy host picture is hidden when the type is none, so this handler only runs for the
    ''' other types.
    ''' </summary>
    Private Sub picProxyHost_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picProxyHost.MouseDown

        Me.txtProxyHost.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub


    ''' <summary>
    ''' The proxy password row is visible only for USER or "open", so only those types can reach
    ''' this handler.
    ''' </summary>
    Private Sub picProxyPassword_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picProxyPassword.MouseDown

        Me.txtProxyPassword.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picProxyPort_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picProxyPort.MouseDown

        Me.txtProxyPort.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' The proxy username row shows for other, USER and "open", but not for WWW or SITE.
    ''' </summary>
    Private Sub picProxyUsername_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picProxyUsername.MouseDown

        Me.txtProxyUsername.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picRootPath_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picRootPath.MouseDown

        Me.txtRootPath.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    Private Sub picSearchPattern_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picSearchPattern.MouseDown

        Me.txtSearchPattern.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub


    ''' <summary>
    ''' Timeout is never validated, so the menu may act on an empty field here.
    ''' </summary>
    Private Sub picTimeout_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown

        Me.txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

    ''' <summary>
    ''' This follows the same pattern as the other handlers: focus first, then the menu at the click
    ''' point.
    ''' </summary>
    Private Sub picUsername_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown

        Me.txtUsername.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub

#End Region


End Class
