' A modal settings dialog for a bulk import. On load it copies the shared gData array into its
' controls. On OK it checks that the required fields are filled, rebuilds gData and closes with an
' OK result. The array uses fixed positions: 0 server, 1 username, 2 password, 3 timeout, 4 table,
' 5 delimiter, 6 input file, 7 native flag, 8 trusted-connection flag, 9 disable-logging flag and
' 10 code page. So this form and whatever reads gData must agree on that order.
Imports ComponentFactory.Krypton.Toolkit

Public Class frmCommandBulkImport

    Private Sub frmCommandBulkImport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'load state
        With Me
            txtServer.Text = gData(0)
            txtUsername.Text = gData(1)


            .txtPassword.Text = gData(2)

            ' An empty stored value leaves the designer's default in the box, so a first-time
            ' dialog still shows a timeout. The delimiter at index 5 works the same way.
            If gData(3) <> "" Then .txtTimeout.Text = gData(3)

            .txtTableName.Text = gData(4)

            If gData(5) <> "" Then .txtDelimiter.Text = gData(5)

            .txtInputFile.Text = gData(6)

            If gData(7) <> "" Then
                ' Flags are stored as "1" or "0". CInt gives 1 or 0, and any nonzero value becomes
                ' True. Setting Checked raises CheckedChanged, so the linked controls get enabled
                ' or disabled to match.
                .chkNative.Checked = CInt(gData(7))
            End If

            If gData(8) <> "" Then
                .chkTrustedConnection.Checked = CInt(gData(8))
            End If

            If gData(9) <> "" Then
                .chkDisableLogging.Checked = CInt(gData(9))
            End If

            If gData(10) <> "" Then
                .txtCodePageSpecifier.Text = gData(10)
            End If
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        'store state

        If txtServer.Text = "" Then

            ' Checks run in order and stop at the first empty field. For example, with no server
            ' and no table, only the server gets an error icon on this click.
            ErrorProvider1.SetError(txtServer, "Must specify a server")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtServer, "")
        End If

        If txtTableName.Text = "" Then
            ErrorProvider1.SetError(txtTableName, "Must specify a table name")
            Exit Sub

        Else
            ErrorProvider1.SetError(txtTableName, "")
        End If

        If txtTimeout.Text = "" Then
            ErrorProvider1.SetError(txtTimeout, "Please specify a timeout")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtTimeout, "")
        End If

        If txtInputFile.Text = "" Then
            ErrorProvider1.SetError(txtInputFile, "Must specify an input file")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtInputFile, "")
        End If


        ' New String(10) makes indices 0 to 10, which is 11 slots. The array is replaced as a
        ' whole rather than edited in place.
        gData = New String(10) {}
        gData(0) = txtServer.Text
        gData(1) = txtUsername.Text
        ' Appending "" turns a Nothing Text into an empty string, so the slot always holds a
        ' string.
        gData(2) = txtPassword.Text & "" 'Passwords can be blank 
        gData(3) = txtTimeout.Text
        gData(4) = txtTableName.Text
        gData(5) = txtDelimiter.Text
        gData(6) = txtInputFile.Text

        If chkNative.Checked = True Then
            gData(7) = "1"
        Else
            gData(7) = "0"
        End If

        If chkTrustedConnection.Checked = True Then
            gData(8) = "1"
        Else
            gData(8) = "0"
        End If

        If chkDisableLogging.Checked = True Then
            gData(9) = "1"
        Else
            gData(9) = "0"
        End If
        gData(10) = txtCodePageSpecifier.Text

        ' Setting DialogResult on a modal form closes it, and the caller reads OK from ShowDialog.
        ' The cancel path does the same with Cancel and leaves gData untouched.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub chkTrustedConnection_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkTrustedConnection.CheckedChanged
        'we need a username? (no)
        picUsername.Enabled = Not chkTrustedConnection.Checked
        ' Only enabled states change here. Any username and password typed earlier stay in the
        ' boxes and are still saved on OK.
        txtUsername.Enabled = Not chkTrustedConnection.Checked
        lblUsername.Enabled = Not chkTrustedConnection.Checked

        'we need a password? (no)
        lblPassword.Enabled = Not chkTrustedConnection.Checked
        picPassword.Enabled = Not chkTrustedConnection.Checked
        txtPassword.Enabled = Not chkTrustedConnection.Checked
    End Sub

    Private Sub cmdBrowseInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        cmdBrowseInput.Click
        ' Filer points to the form's own OpenFileDialog1, so settings such as InitialDirectory
        ' carry over between clicks.
        Dim Filer As OpenFileDialog = OpenFileDialog1
        ' A path holding "?" is not passed to the Path helpers, and the dialog opens with no
        ' preset file name. VB's And does not short-circuit, but both operands are plain string
        ' checks.
        If txtInputFile.Text <> "" And txtInputFile.Text.Contains("?") = False Then
            Filer.InitialDirectory = IO.Path.GetDirectoryName(txtInputFile.Text)
            Filer.FileName = IO.Path.GetFileName(txtInputFile.Text)
        Else
            Filer.FileName = ""
        End If

        If Filer.ShowDialog() = DialogResult.OK Then
            txtInputFile.Text = Filer.FileName
        End If
        Filer = Nothing
    End Sub


    Private Sub picDelimiter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picDelimiter.MouseDown
        txtDelimiter.Focus()
        ' Focus goes to the matching box before the shared gCMmain menu opens at the click point,
        ' which is relative to the clicked picture. Every picture handler below follows the same
        ' pattern.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picInputFile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picInputFile.MouseDown
        txtInputFile.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picPassword.MouseDown
        txtPassword.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picServer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picServer.MouseDown
        txtServer.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picTableName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picTableName.MouseDown
        txtTableName.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picTimeout.MouseDown
        txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
        Handles picUsername.MouseDown
        txtUsername.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub chkNative_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles chkNative.CheckedChanged
        ' In native mode the delimiter controls are disabled, but their value is still saved to
        ' gData(5).
        picDelimiter.Enabled = Not chkNative.Checked
        lblDelimiter.Enabled = Not chkNative.Checked
        txtDelimiter.Enabled = Not chkNative.Checked
    End Sub

    Private Sub picCodepage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        picCodepage.MouseDown
        txtCodePageSpecifier.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
