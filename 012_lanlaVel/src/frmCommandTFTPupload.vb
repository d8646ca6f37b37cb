''' <summary>
''' Exchanges its four values with the caller through gData: 0 server, 1 timeout, 2 local file, 3
''' remote file, in that order both ways.
''' </summary>
Public Class frmCommandTFTPupload

#Region "Form Code"

    ' Form load event.
    Private Sub frmCommandTFTPupload_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load the first value from gData
        Me.txtTFTPserver.Text = gData(0)
        ' Load the second value from gData
        With Me
            ' An empty timeout keeps the designer default of 5 seconds.
            If gData(1) <> "" Then .txtTimeout.Text = gData(1)
            ' Load the third value from gData
            .txtLocalFile.Text = gData(2)
            ' Load the fourth value from gData
            .txtRemoteFile.Text = gData(3)
        End With
    End Sub

    ' Cancel button.
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Close the form.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ' OK button.
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Is data missing?
        If Me.txtTFTPserver.Text = "" Then
            ' Yes; display error.
            Me.ErrorProvider1.SetError(Me.txtTFTPserver, "You must enter a value for the TFTP server.")
            ' Returning without setting DialogResult keeps the dialog open, so only the first
            ' empty field is flagged per click.
            Return
        End If
        ' Clear any error left from an earlier click once this field is filled.
        Me.ErrorProvider1.SetError(Me.txtTFTPserver, "")
        ' Only an empty string fails; the text is not parsed as a number here.
        If Me.txtTimeout.Text = "" Then
            ' Yes; display error.
            Me.ErrorProvider1.SetError(Me.txtTimeout, "You must enter a value for the timeout.")
            Return
        End If
        Me.ErrorProvider1.SetError(Me.txtTimeout, "")
        ' Remote file is checked before local file, so its error shows first.
        If Me.txtRemoteFile.Text = "" Then
            ' Yes; display error.
            Me.ErrorProvider1.SetError(Me.txtRemoteFile, "You must enter a value for the remote file.")
            Return
        End If
        Me.ErrorProvider1.SetError(Me.txtRemoteFile, "")
        If Me.txtLocalFile.Text = "" Then
            ' Yes; display error.
            Me.ErrorProvider1.SetError(Me.txtLocalFile, "You must enter a value for the local file.")
            Return
        End If
        Me.ErrorProvider1.SetError(Me.txtLocalFile, "")
        ' Set the array to the settings
        ReDim gData(3) ' 3 = TFTPserver, Timeout, LocalFile, RemoteFile
        ' Indexes must match those read in Load, since the caller reads the same slots.
        gData(0) = Me.txtTFTPserver.Text
        gData(1) = Me.txtTimeout.Text
        gData(2) = Me.txtLocalFile.Text
        gData(3) = Me.txtRemoteFile.Text
        ' Close the form.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ' Open a menu when browse icon is clicked.
    Private Sub picLocalFile_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLocalFile.MouseDown
        ' Set focus.
        Me.txtLocalFile.Focus()
        ' Display the pop-up of browse choices.
        gCMmain.Show(sender, e.Location)
    End Sub

    ' Open a menu when browse icon is clicked.
    Private Sub picRemoteFile_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRemoteFile.MouseDown
        ' Set focus.
        Me.txtRemoteFile.Focus()
        ' Display the pop-up of browse choices.
        gCMmain.Show(sender, e.Location)
    End Sub

    ' Open a menu when browse icon is clicked.
    Private Sub picTFTPserver_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTFTPserver.MouseDown
        ' Set focus.
        Me.txtTFTPserver.Focus()
        ' Display the pop-up of browse choices.
        gCMmain.Show(sender, e.Location)
    End Sub

    ' Open a menu when browse icon is clicked.
    Private Sub picTimeout_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        ' Set focus.
        Me.txtTimeout.Focus()
        ' Display the pop-up of browse choices.
        gCMmain.Show(sender, e.Location)
    End Sub

#End Region

End Class
