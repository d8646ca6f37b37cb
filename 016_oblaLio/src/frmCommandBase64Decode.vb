''' <summary>
''' Edits a command's source file, destination file and two options (overwrite, auto-create),
''' exchanging them with the caller through the shared gData array. On load, gData(0) to gData(3)
''' fill the fields. OK requires both paths, rebuilds gData in the same order and closes with
''' DialogResult.OK. Cancel leaves gData untouched. The browse buttons open file dialogs seeded from
''' the current path.
''' </summary>
Public Class frmCommandBase64Decode
	Private Sub frmCommandBase64Decode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		With Me
			.txtSourcefile.Text = gData(0)
			.txtDestinationfile.Text = gData(1)
			' An empty string means unchecked. Any other value is converted implicitly to Boolean,
			' so the "True" written by cmdOk_Click ticks the box.
			If gData(2) <> "" Then
				Me.chkOverwrite.Checked = gData(2)
			End If
			' This is the same empty-string test as the one above, written as a comparison with
			' False.
			If gData(3) = "" = False Then
				Me.chkAutoCreate.Checked = gData(3)
			End If
		End With
	End Sub
	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
	End Sub
	Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If Me.txtSourcefile.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtSourcefile, "Source file is required")
            Exit Sub
        End If
        ' Clearing the message once the field is valid stops an earlier error icon from lingering.
        Me.ErrorProvider1.SetError(Me.txtSourcefile, "")

        If Me.txtDestinationfile.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtDestinationfile, "Destination file is required")
            Exit Sub
        End If
        Me.ErrorProvider1.SetError(Me.txtDestinationfile, "")

        ' ReDim without Preserve makes a fresh four-slot array (0 to 3), discarding anything the
        ' caller had passed in.
        ReDim gData(3)
        gData(0) = Me.txtSourcefile.Text
        gData(1) = Me.txtDestinationfile.Text
        If Me.chkOverwrite.Checked Then
            ' The options are stored as "True" or "", which the Load handler reads back.
            gData(2) = "True"
        Else
            gData(2) = ""
        End If
        If Me.chkAutoCreate.Checked Then
            gData(3) = "True"
        Else
            gData(3) = ""
        End If

		Me.DialogResult = Windows.Forms.DialogResult.OK

	End Sub
	Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
		With Me.OpenFileDialog1
			' A value carrying the "[ERROR:" marker is not a usable path, so the dialog starts
			' blank instead.
			If Me.txtSourcefile.Text <> "" And Not (Me.txtSourcefile.Text.Contains("[ERROR:")) Then
				.InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtSourcefile.Text)
                .FileName = System.IO.Path.GetFileName(Me.txtSourcefile.Text)
            Else
				.FileName = ""
			End If
			If .ShowDialog = Windows.Forms.DialogResult.OK Then
				Me.txtSourcefile.Text = .FileName
			End If
		End With
	End Sub

	Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDestination.Click
		With Me.SaveFileDialog1
			' Only the destination dialog gets a .cmd filter. The source dialog keeps whatever
			' filter it already has.
			.Filter = "Command file (*.cmd)|*.cmd|" & _
						"All files (*.*)|*.*"
			If Me.txtDestinationfile.Text <> "" And Not (Me.txtDestinationfile.Text.Contains("[ERROR:")) Then
				.InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtDestinationfile.Text)
                .FileName = System.IO.Path.GetFileName(Me.txtDestinationfile.Text)
            Else
				.FileName = ""
			End If
			If .ShowDialog = Windows.Forms.DialogResult.OK Then
				Me.txtDestinationfile.Text = .FileName
			End If
		End With
	End Sub
End Class
