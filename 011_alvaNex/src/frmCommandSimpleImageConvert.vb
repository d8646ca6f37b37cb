''' <summary>
''' Edits a source and destination file path pair that is passed in and out through the shared gData
''' array. Load copies gData(0) and gData(1) into the text boxes. OK requires both paths to be
''' non-empty, then stores them in a new two-element gData and closes with DialogResult.OK. The
''' browse buttons start their file dialogs from the current path. The picture boxes focus their
''' text box and show gCMmain at the click point.
''' </summary>
Public Class frmCommandSimpleImageConvert

    Private Sub frmCommandSimpleImageConvert_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        With Me
            ' gData must already hold at least two elements before the form loads, otherwise this
            ' indexing throws.
            .txtSource.Text = gData(0)
            .txtDestination.Text = gData(1)
        End With
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Returning here keeps the dialog open, and the destination's error state is left as it
        ' was.
        If txtSource.Text = String.Empty Then
            Me.ErrorProvider1.SetError(Me.txtSource, "Source file cannot be empty value")
            Return
        Else
            Me.ErrorProvider1.SetError(Me.txtSource, String.Empty)
        End If
        If Me.txtDestination.Text = String.Empty Then
            Me.ErrorProvider1.SetError(Me.txtDestination, "Destination file cannot be empty value")
            Return
        Else
            Me.ErrorProvider1.SetError(Me.txtDestination, String.Empty)
            ' New String(1) {} gives indices 0 and 1 and replaces the caller's array instead of
            ' writing into it.
            modCommon.gData = New String(1) {}
            modCommon.gData(0) = Me.txtSource.Text
            modCommon.gData(1) = Me.txtDestination.Text
            ' Setting DialogResult closes the modal form and hands OK back to the ShowDialog
            ' caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub

    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click

        With Me.OpenFileDialog
            .Filter = ""

            ' Empty text or text containing "%" does not seed the dialog, so InitialDirectory
            ' keeps its last value.
            If Me.txtSource.Text = String.Empty Or Me.txtSource.Text.Contains("%") Then
                .FileName = ""
            Else
                .InitialDirectory = IO.Path.GetDirectoryName(Me.txtSource.Text)
                .FileName = IO.Path.GetFileName(Me.txtSource.Text)

            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtSource.Text = .FileName

            End If

        End With
    End Sub

    Private Sub cmdBrowseDestination_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseDestination.Click

        With Me.SaveFileDialog1
            .Filter = ""

            If Me.txtDestination.Text = String.Empty Or Me.txtDestination.Text.Contains("%") Then
                .FileName = ""
            Else
                .InitialDirectory = IO.Path.GetDirectoryName(Me.txtDestination.Text)
                .FileName = IO.Path.GetFileName(Me.txtDestination.Text)

            End If

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtDestination.Text = .FileName

            End If
        End With
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        ' Focusing first makes the matching text box the active control while gCMmain is open.
        Me.txtSource.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picDestination_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDestination.MouseDown
        Me.txtDestination.Focus()
        gCMmain.Show(sender, e.Location)

    End Sub
End Class
