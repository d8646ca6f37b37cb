' Edits the SMTP mail command's settings, which are held in the shared string array gData with one
' value per slot. Load copies slots 0 to 19 into the controls. Ok checks three required fields,
' rebuilds gData in the same slot order and closes with OK, while Cancel closes without touching
' gData. Message line breaks are kept in one slot as the literal text "chr13chr10", and each check
' box is kept as one of two fixed tokens. The picture boxes focus the text box beside them and
' open the shared menu gCMmain.
Imports System.IO

Partial Public Class frmCommandSMTPmail
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Fills the form from gData, in the order cmdOk_Click writes it. An empty port or timeout keeps
    ''' the designer default; each check box is on when its slot holds the token Ok writes for on.
    ''' </summary>
    Private Sub frmCommandSMTPmail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load never resizes gData, so the caller must supply at least 20 elements, or reading
        ' index 19 throws IndexOutOfRangeException.
        With Me
            .txtSMTPserver.Text = gData(0)
            .txtSenderName.Text = gData(1)
            .txtSenderAddress.Text = gData(2)
            .txtRecipientName.Text = gData(3)
            .txtRecipientAddress.Text = gData(4)
            .txtCCname.Text = gData(5)
            .txtCCaddress.Text = gData(6)
            .txtBCCaddress.Text = gData(7)
            .txtSubject.Text = gData(8)
            ' Reverses Ok's encoding: a stored "Hichr13chr10Bye" shows as "Hi" and "Bye" on two
            ' lines.
            .txtMessage.Text = Replace(gData(9), "chr13chr10", vbNewLine)
            .txtAttachments.Text = gData(10)
            If gData(11) <> "" Then .txtPort.Text = gData(11)
            If gData(12) <> "" Then .txtTimeout.Text = gData(12)
            .txtUsername.Text = gData(13)
            .txtPassword.Text = gData(14)
            ' Only an exact match with the on token checks the box, so an empty slot or the off
            ' token leaves it unchecked.
            .chkEnableSSL.Checked = (gData(15) = "cXTrmYbnkfJbzEyR2eB6vA21")
            .chkHTML.Checked = (gData(16) = "x351ev4RVRpcQcOMxX3lc9954")
            .cmbPriority.Text = gData(17)
            .cmbNotification.Text = gData(18)
            .chkAddressValidation.Checked = (gData(19) = "KS0EqPOMJOH6K8svz39ur6")
        End With
    End Sub

#Region "BUTTONS"
    ''' <summary>
    ''' Checks the server, then the sender address, then the recipient address, and stops at the
    ''' first blank one with an error mark on it. Boxes checked before it have their marks cleared.
    ''' Only an exact empty string counts as blank, so spaces pass.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        'CHECKING ENTRIES:
        If txtSMTPserver.Text = "" Then
            ErrorProvider1.SetError(txtSMTPserver, "Cannot be blank.")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSMTPserver, "")
        End If

        If txtSenderAddress.Text = "" Then
            ErrorProvider1.SetError(txtSenderAddress, "Cannot be blank.")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtSenderAddress, "")
        End If

        If txtRecipientAddress.Text = "" Then
            ErrorProvider1.SetError(txtRecipientAddress, "Cannot be blank.")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtRecipientAddress, "")
        End If

        'FILLING GLOBAL ARRAY:
        ReDim gData(20)

        gData(0) = txtSMTPserver.Text
        gData(1) = txtSenderName.Text
        gData(2) = txtSenderAddress.Text

        gData(3) = txtRecipientName.Text
        gData(4) = txtRecipientAddress.Text
        gData(5) = txtCCname.Text
        gData(6) = txtCCaddress.Text
        gData(7) = txtBCCaddress.Text
        gData(8) = txtSubject.Text
        ' Puts the multi-line message into one slot, so "Hi" & vbNewLine & "Bye" is stored as
        ' "Hichr13chr10Bye".
        gData(9) = Replace(txtMessage.Text, vbNewLine, "chr13chr10")

        gData(10) = txtAttachments.Text
        ' Port and timeout are stored as typed, with no numeric check. An empty value makes the
        ' next Load keep the designer default.
        gData(11) = txtPort.Text
        gData(12) = txtTimeout.Text
        gData(13) = txtUsername.Text
        gData(14) = txtPassword.Text

        ' Each check box writes either its on token or its off token, so the slot is never empty
        ' after Ok.
        If chkEnableSSL.Checked = True Then
            gData(15) = "cXTrmYbnkfJbzEyR2eB6vA21"
        Else
            gData(15) = "iPVQpjNWwxcZjwHMypgtQ26"
        End If

        If chkHTML.Checked = True Then
            gData(16) = "x351ev4RVRpcQcOMxX3lc9954"
        Else
            gData(16) = "eG4xHrDmd61Zl9r7HUC6Q31946"
        End If

        gData(17) = cmbPriority.Text
        gData(18) = cmbNotification.Text

        If chkAddressValidation.Checked = True Then
            gData(19) = "KS0EqPOMJOH6K8svz39ur6"
        Else
            gData(19) = "gm4NnTuO2Vr8aUeq3Ihtl34"
        End If

        ' Setting DialogResult closes the modal form and returns OK to the ShowDialog caller,
        ' which then reads gData.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' gData is not touched here, so the caller still holds the values it passed in.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseAttachments_Click(sender As Object, e As EventArgs) Handles cmdBrowseAttachments.Click
        With OpenFileDialog
            ' A single path, with no semicolon, seeds the folder and file name. An empty field or
            ' a semicolon-separated list opens with a blank name instead.
            If txtAttachments.Text <> "" And txtAttachments.Text.Contains(";") = False Then
                .InitialDirectory = Path.GetDirectoryName(txtAttachments.Text)
                .FileName = Path.GetFileName(txtAttachments.Text)
            Else
                .FileName = ""
            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The chosen file replaces the whole field, including any existing list of several
                ' paths.
                txtAttachments.Text = .FileName
            End If
        End With
    End Sub
#End Region

#Region "PICTUREBOXES"
    ''' <summary>
    ''' Each handler like this one focuses its own text box before gCMmain opens at the click point,
    ''' which is given relative to the picture box.
    ''' </summary>
    Private Sub picSMTPserver_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picSMTPserver.MouseDown
        txtSMTPserver.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picSenderName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picSenderName.MouseDown
        txtSenderName.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picRecipientName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picRecipientName.MouseDown
        txtRecipientName.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picSenderAddress_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picSenderAddress.MouseDown
        txtSenderAddress.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picRecipientAddress_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picRecipientAddress.MouseDown
        txtRecipientAddress.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picCCname_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picCCname.MouseDown
        txtCCname.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picCCaddress_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picCCaddress.MouseDown
        txtCCaddress.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picBCCaddress_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picBCCaddress.MouseDown
        txtBCCaddress.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picSubject_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picSubject.MouseDown
        txtSubject.Focus()
        ' New Point(e.X, e.Y) is the same point as e.Location, which the other handlers use.
        gCMmain.Show(CType(sender, Control), New Point(e.X, e.Y))
    End Sub

    Private Sub picMessage_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picMessage.MouseDown
        txtMessage.Focus()
        gCMmain.Show(CType(sender, Control), New Point(e.X, e.Y))
    End Sub

    Private Sub picAttachments_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picAttachments.MouseDown
        txtAttachments.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picPort_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picPort.MouseDown
        txtPort.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picTimeout_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        txtTimeout.Focus()
        gCMmain.Show(CType(sender, Control), New Point(e.X, e.Y))
    End Sub

    Private Sub picUsername_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown
        txtUsername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    ''' <summary>
    ''' The password box follows the same pattern: focus first, then show the shared menu at the
    ''' click point.
    ''' </summary>
    Private Sub picPassword_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown
        txtPassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
#End Region

End Class
