''' <summary>
''' This form edits the settings of a POP3 mail-receiving command, held in the shared string array
''' gData in slots 0 to 12. Load copies each slot into its control. cmdOk_Click checks the required
''' fields, rebuilds gData from the controls and then sets DialogResult to OK, so gData is only
''' rewritten when OK succeeds; Cancel never writes it. Each picture-box handler focuses its text
''' box and opens the shared context menu gCMmain at the click point. The browse button fills the
''' directory box from a folder dialog.
''' </summary>
Public Class frmCommandPOPreceiveMail

    Private Sub frmCommandPOPreceiveMail_Load(sender As Object, e As EventArgs) Handles Me.Load
        With Me

            ' Slots 0 to 12 are read without any bounds check, so gData must hold at least 13
            ' entries before the form loads.
            .txtPOPserver.Text = gData(0)
            ' An empty slot leaves the control's designer default in place. For example, an empty
            ' timeout saved by cmdOk_Click comes back as the default text rather than blank.
            If gData(1) <> "" Then .txtTimeout.Text = gData(1)
            .txtUsername.Text = gData(2)
            ' Replace removes every occurrence of PWIDENT, not only a trailing one. A stored
            ' "secret" followed by PWIDENT shows as "secret".
            .txtPassword.Text = Replace(gData(3), PWIDENT, "")
            If gData(4) <> "" Then .txtMessageFilename.Text = gData(4)
            .txtDirectory.Text = gData(5)

            ' Check boxes come back from "¶" (checked) and "§" (cleared), as cmdOk_Click stores them.
            If gData(6) <> "" Then .chkSave2File.Checked = (gData(6) = "¶")
            ' An empty slot keeps the box's default state, and any value other than "¶" clears it.
            If gData(7) <> "" Then .chkCreateSubdir.Checked = (gData(7) = "¶")
            If gData(8) <> "" Then
                .chkSaveAttachments.Checked = (gData(8) = "¶")
            End If
            If gData(9) <> "" Then .chkAutoDelete.Checked = (gData(9) = "¶")
            If gData(10) <> "" Then .chkIncludeHeader.Checked = (gData(10) = "¶")
            If gData(11) <> "" Then .txtFilterFrom.Text = gData(11)
            If gData(12) <> "" Then .txtFilterSubject.Text = gData(12)

        End With
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

        ' The fields are checked in order: server, user, password, directory. The first missing
        ' one gets an error icon and stops the save. Fields that pass have their icons cleared.
        If txtPOPserver.Text <> "" Then
            ErrorProvider1.SetError(txtPOPserver, "")

            If txtUsername.Text = "" Then
                ErrorProvider1.SetError(txtUsername, "Debe indicar nombre de usuario para el servidor de correo POP3.")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtUsername, "")
            End If

            If txtPassword.Text = "" Then
                ErrorProvider1.SetError(txtPassword, "No ha indicado contraseña para el nombre de usuario.")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtPassword, "")
            End If

            If txtDirectory.Text = "" Then
                ErrorProvider1.SetError(txtDirectory, "Falta especificar el directorio donde guardar los datos")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtDirectory, "")
            End If

            ' ReDim without Preserve throws away the old contents and leaves 13 empty slots. It
            ' runs only after every check passes, so a failed OK leaves the previous gData intact.
            ReDim gData(12)

            gData(0) = txtPOPserver.Text
            ' The timeout is stored as typed. A blank box stores "", and Load then skips that
            ' slot.
            gData(1) = txtTimeout.Text
            gData(2) = txtUsername.Text
            ' PWIDENT, which the daemon strips, ends the stored password.
            gData(3) = txtPassword.Text & PWIDENT
            gData(4) = txtMessageFilename.Text
            gData(5) = txtDirectory.Text
            If chkSave2File.Checked = True Then
                gData(6) = "¶"
            Else
                gData(6) = "§"
            End If
            If chkCreateSubdir.Checked = True Then
                gData(7) = "¶"
            Else
                gData(7) = "§"
            End If
            If chkSaveAttachments.Checked = True Then
                gData(8) = "¶"
            Else
                gData(8) = "§"
            End If
            If chkAutoDelete.Checked = True Then
                gData(9) = "¶"
            Else
                gData(9) = "§"
            End If
            If chkIncludeHeader.Checked = True Then
                gData(10) = "¶"
            Else
                gData(10) = "§"
            End If
            gData(11) = txtFilterFrom.Text
            gData(12) = txtFilterSubject.Text

            ' Setting DialogResult on a modal form closes it.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            ' No DialogResult is set here, so the form stays open for correction.
            ErrorProvider1.SetError(txtPOPserver, "Debe indicar el servidor de correo POP3.")
        End If

    End Sub

    Private Sub cmdBrowseDir_Click(sender As Object, e As EventArgs) Handles cmdBrowseDir.Click

        With Me.FolderBrowserDialog1
            ' An empty box, or a path containing "\%", opens the dialog with no preset folder.
            ' Otherwise GetDirectoryName takes the parent, so "C:\Mail\In" opens at "C:\Mail".
            If txtDirectory.Text = "" Or txtDirectory.Text.Contains("\%") = True Then
                .SelectedPath = ""
            Else
                .SelectedPath = System.IO.Path.GetDirectoryName(txtDirectory.Text)
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen folder replaces the whole box text.
                txtDirectory.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub picDirectory_MouseDown(sender As Object, e As MouseEventArgs) Handles picDirectory.MouseDown
        ' The matching text box is focused before gCMmain opens. e.Location is relative to the
        ' clicked picture box, which is passed as sender.
        Me.txtDirectory.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picMessageFilename_MouseDown(sender As Object, e As MouseEventArgs) Handles picMessageFilename.MouseDown
        Me.txtMessageFilename.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPassword_MouseDown(sender As Object, e As MouseEventArgs) Handles picPassword.MouseDown
        Me.txtPassword.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picPOPserver_MouseDown(sender As Object, e As MouseEventArgs) Handles picPOPserver.MouseDown
        Me.txtPOPserver.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' This handler is hooked to picFrom and focuses the From filter box.
    ''' </summary>
    Private Sub picSenderName_MouseDown(sender As Object, e As MouseEventArgs) Handles picFrom.MouseDown
        Me.txtFilterFrom.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picSubject_MouseDown(sender As Object, e As MouseEventArgs) Handles picSubject.MouseDown
        Me.txtFilterSubject.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' This handler follows the same focus-then-menu pattern for the timeout box.
    ''' </summary>
    Private Sub picTimeout_MouseDown(sender As Object, e As MouseEventArgs) Handles picTimeout.MouseDown
        Me.txtTimeout.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picUsername_MouseDown(sender As Object, e As MouseEventArgs) Handles picUsername.MouseDown
        Me.txtUsername.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
