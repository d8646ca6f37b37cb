''' <summary>
''' Edits the settings of an add-bookmarks PDF command through the shared array gData: on load it
''' fills its fields from gData(0) to gData(4), and on OK it checks the two paths and writes all
''' five values back before closing. The caller fills gData before showing the form and reads it
''' back after an OK result. Browse buttons and small picture-box icons help fill the fields; each
''' icon focuses its field and opens the shared menu gCMmain.
''' </summary>
Public Class frmCommandPDFAddBookmarks

  Private Sub frmCommandPDFAddBookmarks_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    With Me
      .txtSourcefile.Text = gData(0)
      .txtOutput.Text = gData(1)
      ' Empty entries keep the designer defaults; gData(4) must hold text that CBool accepts, such
      ' as the "TRUE" or "FALSE" written on OK.
      If gData(2) <> "" Then .txtTitle.Text = gData(2)
      If gData(3) <> "" Then .txtBookmarkText.Text = gData(3)
      If gData(4) <> "" Then .chkExpand.Checked = CBool(gData(4))
    End With

  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

    Me.DialogResult = Windows.Forms.DialogResult.Cancel

  End Sub

  Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

    ' A failed check marks the field and exits without setting DialogResult, so the form stays
    ' open; a passing check clears any earlier mark.
    If Me.txtSourcefile.Text = "" Then
      Me.ErrorProvider1.SetError(Me.txtSourcefile, My.Resources.ep_notempty)
      Exit Sub

    Else
      Me.ErrorProvider1.SetError(Me.txtSourcefile, "")

    End If

    If Me.txtOutput.Text = "" Then
      Me.ErrorProvider1.SetError(Me.txtOutput, My.Resources.ep_notempty)
      Exit Sub
    Else
      Me.ErrorProvider1.SetError(Me.txtOutput, "")
      ' ReDim without Preserve drops the old array and makes five fresh slots, indices 0 to 4,
      ' before they are refilled.
      ReDim gData(4)
      gData(0) = Me.txtSourcefile.Text
      gData(1) = Me.txtOutput.Text
      gData(2) = Me.txtTitle.Text
      gData(3) = Me.txtBookmarkText.Text
      If Me.chkExpand.Checked Then
        gData(4) = "TRUE"
      Else
        gData(4) = "FALSE"
      End If
    End If

    Me.DialogResult = Windows.Forms.DialogResult.OK

  End Sub

  Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown

    ' Focus comes first so the menu acts on this field; the menu opens at the click point relative
    ' to the clicked icon.
    Me.txtSourcefile.Focus()
    gCMmain.Show(sender, e.Location)

  End Sub

  Private Sub picOutput_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutput.MouseDown

    Me.txtOutput.Focus()
    gCMmain.Show(sender, e.Location)

  End Sub

  Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click

    With Me.OpenFileDialog1
      .Filter = My.Resources.filter_pdf
      ' An empty path or one holding a wildcard such as "*.pdf" starts the dialog with no file
      ' name instead of splitting the text into folder and name.
      If Me.txtSourcefile.Text <> "" And Not Me.txtSourcefile.Text.Contains("*.") Then
        .InitialDirectory = IO.Path.GetDirectoryName(Me.txtSourcefile.Text)
        .FileName = IO.Path.GetFileName(Me.txtSourcefile.Text)
      Else
        .FileName = ""
      End If
      If .ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.txtSourcefile.Text = .FileName
      End If
    End With

  End Sub

  Private Sub cmdBrowseOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseOutput.Click

    With Me.SaveFileDialog1
      .Filter = My.Resources.filter_pdf
      If Me.txtOutput.Text <> "" And Not Me.txtOutput.Text.Contains("*.") Then
        .InitialDirectory = IO.Path.GetDirectoryName(Me.txtOutput.Text)
        .FileName = IO.Path.GetFileName(Me.txtOutput.Text)
      Else
        .FileName = ""
      End If
      If .ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.txtOutput.Text = .FileName
      End If
    End With

  End Sub

  Private Sub picBookmarkText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picBookmarkText.MouseDown

    Me.txtBookmarkText.Focus()
    gCMmain.Show(sender, e.Location)

  End Sub
End Class
