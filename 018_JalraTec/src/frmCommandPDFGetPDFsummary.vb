''' <summary>
''' Dialog that collects a handle and a PDF source path and hands them back through shared globals.
''' On load it fills the handle list from gDatabasePresets and pre-fills both fields from
''' garrData(0) and garrData(1). OK validates that neither field is blank, writes both values into
''' gData joined by gSplitChar, and closes with OK. Both picture boxes open one shared context popup
''' next to their field.
''' </summary>
Public Class frmCommandPDFGetPDFsummary
  ''' <summary>
  ''' Built once on load and reused by both picture boxes.
  ''' </summary>
  Private myPopup As System.Windows.Forms.ContextMenuStrip

  Private Sub frmCommandPDFGetPDFsummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    With Me
      Call .cmbHandle.Items.Clear()


      For Each dataString In gDatabasePresets
        Call .cmbHandle.Items.Add(dataString.reservedWord)
      Next

      ' An empty stored handle leaves the combo's text untouched.
      If garrData(0) <> "" Then .cmbHandle.Text = garrData(0)
      .txtSourcefile.Text = garrData(1)

      myPopup = ContextPopupMenu()
    End With
  End Sub

  Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

    Me.DialogResult = Windows.Forms.DialogResult.Cancel
  End Sub

  Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
    'Check that there's no blank entry
    If Me.cmbHandle.Text = "" Then
      ErrorProvider1.SetError(Me.cmbHandle, "Cannot leave path blank!")
      Exit Sub
    Else : ErrorProvider1.SetError(Me.cmbHandle, "")
    End If

    If Me.txtSourcefile.Text = "" Then
      ErrorProvider1.SetError(Me.txtSourcefile, "Cannot leave path blank!")
      Exit Sub
    Else : ErrorProvider1.SetError(Me.txtSourcefile, "")
    End If

    ' For example, handle "H1" and path "C:\a.pdf" give "H1", gSplitChar, "C:\a.pdf".
    gData = Me.cmbHandle.Text & gSplitChar
    gData = gData & Me.txtSourcefile.Text

    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
    With OpenFileDialog1
      .Filter = "PDF Files (*.pdf)|*.pdf"

      ' Text containing "<<" is not split into folder and name, so the dialog opens with an empty
      ' file name.
      If Me.txtSourcefile.Text <> "" And Not Me.txtSourcefile.Text.Contains("<<") Then
        .InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtSourcefile.Text)
        .FileName = System.IO.Path.GetFileName(Me.txtSourcefile.Text)
      Else : .FileName = ""
      End If

      If .ShowDialog = Windows.Forms.DialogResult.OK Then
        Me.txtSourcefile.Text = .FileName
      End If
    End With
  End Sub

  Private Sub picSource_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
    Me.txtSourcefile.Focus()
    ' Focus moves to the matching field first; the popup appears at the click point within the
    ' picture box.
    Me.myPopup.Show(sender, e.Location)
  End Sub
  Private Sub picHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHandle.MouseDown
    Me.cmbHandle.Focus()
    ' Clears any selected text in the combo before the popup opens.
    Me.cmbHandle.SelectionLength = 0
    Me.myPopup.Show(sender, e.Location)
  End Sub
End Class
