' Handles the hotfolder trigger dialog. It checks the entered options, copies them into the
' selected workflow and builds a matching text summary. The OK handler is the main path: it
' rejects a non-numeric stable time first, then writes each setting to gSelectedWorkflow in a
' fixed order while appending to the form-level setupData string. Last, it marks the document
' changed and refreshes the workflow view. The other handlers keep the inputs consistent before
' OK: they enable dependent panels, open the shared filter editor, show context menus beside their
' fields and refill a blank wildcard filter.
Option Strict Off
Option Explicit On

Partial Public Class frmTriggerHotfolder
  Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Local Variables"
  ''' <summary>
  ''' Summary text rebuilt on every OK click; the plain assignment that starts the summary discards
  ''' earlier content, so repeated clicks do not accumulate.
  ''' </summary>
  Dim setupData As String
#End Region

#Region "Form Control Events"

  ''' <summary>
  ''' Only the stable time is validated; every other control is copied without checks, and the
  ''' dialog result is set only after all fields are stored and the document is flagged as changed.
  ''' </summary>
  Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs)
    ' Because this check runs before any assignment, a rejected entry leaves the workflow
    ' untouched and keeps the dialog open.
    If Not IsNumeric(txtStabletimer.Text) Then
      MessageBox.Show("Please enter the stable time as a number", "Invalid input", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      Exit Sub
    End If
    ' When hotfolders are listed, the scan directory joins all items in list order; when none are
    ' listed, whatever is typed in the combo text is used as is.
    If cmbHotfolder.Items.Count > 0 Then
      gSelectedWorkflow.ScanDirectory = ""
      For Each item As Object In cmbHotfolder.Items
        gSelectedWorkflow.ScanDirectory &= item & ""
      Next
      ' Only the single-item case drops its final character, so one item of six characters is
      ' stored as its first five.
      If cmbHotfolder.Items.Count = 1 Then
        gSelectedWorkflow.ScanDirectory = gSelectedWorkflow.ScanDirectory.Substring(0, Len(gSelectedWorkflow.ScanDirectory) - 1)
      End If
    Else
      gSelectedWorkflow.ScanDirectory = cmbHotfolder.Text
    End If

    setupData = gSelectedWorkflow.ScanDirectory & ""

    gSelectedWorkflow.IncludeSubdir = chkIncludeSubdir.Checked
    If gSelectedWorkflow.IncludeSubdir Then
      setupData &= ""
    Else
      setupData &= ""
    End If

    ' Empty or non-numeric text was turned away before anything was stored.
    gSelectedWorkflow.StableTimer = CLng(txtStabletimer.Text)
    ' CLng rounds fractional input to the nearest whole number, with halves going to even, so an
    ' entry of 2.5 is stored and summarized as 2.
    setupData = setupData & gSelectedWorkflow.StableTimer.ToString() & ""

    gSelectedWorkflow.SingleFileHandling = chkSingleFileHandling.Checked
    If gSelectedWorkflow.SingleFileHandling Then
      setupData &= ""
    Else
      setupData &= ""
    End If

    gSelectedWorkflow.ProcessLockedFiles = chkAllowLockedFiles.Checked
    If gSelectedWorkflow.ProcessLockedFiles Then
      setupData &= ""
    Else
      setupData &= ""
    End If

    gSelectedWorkflow.IncludeHiddenFiles = chkIncludeHiddenFiles.Checked
    If gSelectedWorkflow.IncludeHiddenFiles Then
      setupData &= ""
    Else
      setupData &= ""
    End If

    gSelectedWorkflow.UseArchiveBit = chkUseArchiveBit.Checked
    If gSelectedWorkflow.UseArchiveBit Then
      setupData &= ""
    Else
      setupData &= ""
    End If

    ' The archive-bit direction is stored whether or not UseArchiveBit is set.
    If optArchiveOn.Checked Then
      gSelectedWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn
      setupData = setupData & ""
    Else
      gSelectedWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOff
      setupData = setupData & ""
    End If

    gSelectedWorkflow.DirectoryTrigger = chkDirTrigger.Checked
    If gSelectedWorkflow.DirectoryTrigger Then
      setupData &= ""
    Else
      setupData &= ""
    End If

    gSelectedWorkflow.DOSfilter = txtDOSfilter.Text
    setupData = setupData & gSelectedWorkflow.DOSfilter & ""

    gSelectedWorkflow.InputFilter = txtFilter.Text
    gSelectedWorkflow.RejectFilter = txtRejectFilter.Text

    ' Remove is the fallback: if neither Skip nor Move is checked, Remove is stored.
    If optRejectSkip.Checked Then
      gSelectedWorkflow.RejectedOption = enumRejectedOption.Skip
      setupData &= ""
    ElseIf optRejectMove.Checked Then
      gSelectedWorkflow.RejectedOption = enumRejectedOption.Move
      setupData &= ""
    Else
      gSelectedWorkflow.RejectedOption = enumRejectedOption.Remove
      setupData = setupData & ""
    End If

    gSelectedWorkflow.RejectedDirectory = txtRejectDir.Text
    setupData = setupData & gSelectedWorkflow.RejectedDirectory & ""

    ' Filename Z-A is the fallback when none of the other five sort buttons is checked.
    If optSortOldestFirst.Checked = True Then
      gSelectedWorkflow.FileSortOrder = enumFileOrder.OldestFirst
      setupData &= ""
    ElseIf optSortNewestFirst.Checked = True Then
      gSelectedWorkflow.FileSortOrder = enumFileOrder.NewestFirst
      setupData = setupData & " , File order = Newest first"
    ElseIf optSortSmallesFirst.Checked = True Then
      gSelectedWorkflow.FileSortOrder = enumFileOrder.SmallestFirst
      setupData = setupData & " , File order = Smallest first"
    ElseIf optSortBiggestFirst.Checked = True Then
      gSelectedWorkflow.FileSortOrder = enumFileOrder.BiggestFirst
      setupData = setupData & " , File order = Biggest first"
    ElseIf optSortAZ.Checked = True Then
      gSelectedWorkflow.FileSortOrder = enumFileOrder.FilenameAZ
      setupData = setupData & " , File order = Filename A-Z"
    Else
      gSelectedWorkflow.FileSortOrder = enumFileOrder.FilenameZA
      setupData = setupData & " , File order = Filename Z-A"
    End If

    ' The document is flagged as changed and the view refreshed from the updated workflow before
    ' DialogResult is set, which closes the dialog when it was shown modally.
    gDocument.Changed()
    UpdateWorkflowContent()
    DialogResult = System.Windows.Forms.DialogResult.OK
  End Sub

  ''' <summary>
  ''' After removal the first remaining entry is selected, or the text is cleared when the list
  ''' empties, so OK then stores an empty typed path instead of the removed one.
  ''' </summary>
  Private Sub cmdHotfolderRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHotfolderRemove.Click
    If Not cmbHotfolder.SelectedItem Is Nothing Then
      cmbHotfolder.Items.Remove(cmbHotfolder.SelectedItem)

      If cmbHotfolder.Items.Count > 0 Then
        cmbHotfolder.SelectedItem = cmbHotfolder.Items(0)
      Else
        cmbHotfolder.Text = ""
      End If
    End If
  End Sub

  ''' <summary>
  ''' Archive-bit options are editable only while archive-bit use is checked.
  ''' </summary>
  Private Sub chkUseArchiveBit_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUseArchiveBit.CheckedChanged
    KryptonPanel.Enabled = chkUseArchiveBit.Checked
  End Sub

  ''' <summary>
  ''' The shared editor form is preloaded with the current filter, and text comes back only when
  ''' isCanceled is False, so cancelling keeps the old filter; the reject filter below uses the same
  ''' pattern.
  ''' </summary>
  Private Sub cmdREfilter_Click(ByVal sender As Object, ByVal e As EventArgs)
    frmEditFilter.txtFilter.Text = txtFilter.Text
    frmEditFilter.ShowDialog()
    If frmEditFilter.isCanceled = False Then
      txtFilter.Text = frmEditFilter.strData
    End If
  End Sub

  Private Sub cmdREReject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdREReject.Click
    frmEditFilter.txtFilter.Text = txtRejectFilter.Text
    frmEditFilter.ShowDialog()
    If frmEditFilter.isCanceled = False Then
      txtRejectFilter.Text = frmEditFilter.strData
    End If
  End Sub

  ''' <summary>
  ''' Reject handling options only matter when a reject filter exists, so the group is disabled
  ''' while the filter is empty.
  ''' </summary>
  Private Sub txtRejectFilter_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtRejectFilter.TextChanged
    If txtRejectFilter.Text = "" Then
      grReject.Enabled = False
    Else
      grReject.Enabled = True
    End If
  End Sub


  ''' <summary>
  ''' Focus moves to the related field before the shared popup menu appears; here the selection
  ''' length is also zeroed so no combo text stays highlighted.
  ''' </summary>
  Private Sub picPopupHotfolder_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picPopupHotfolder.MouseDown
    cmbHotfolder.Focus()
    cmbHotfolder.SelectionLength = 0
    ManagerContextPopupMenu.Show(sender, e.Location)
  End Sub

  Private Sub picPopupStabletimer_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picPopupStabletimer.MouseDown
    Me.ContextStabletimer.Show(picPopupStabletimer, e.Location)
  End Sub

  Private Sub picFilter_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picFilter.MouseDown
    txtFilter.Focus()
    ManagerContextPopupMenu.Show(sender, e.Location)
  End Sub

  Private Sub picFilterReject_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picFilterReject.MouseDown
    txtRejectFilter.Focus()
    ManagerContextPopupMenu.Show(sender, e.Location)
  End Sub

  Private Sub picRejectMove_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picRejectMove.MouseDown
    txtRejectDir.Focus()
    ManagerContextPopupMenu.Show(sender, e.Location)
  End Sub

  ''' <summary>
  ''' Preset entries only set the text; it is parsed and validated when OK is clicked.
  ''' </summary>
  Private Sub mnuStabletimerDefault_Click(ByVal sender As Object, ByVal e As EventArgs)
    txtStabletimer.Text = "900"
  End Sub

  Private Sub mnuStabletimerDisable_Click(ByVal sender As Object, ByVal e As EventArgs)
    txtStabletimer.Text = "0"
  End Sub

  Private Sub picDOSfilter_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles picDOSfilter.MouseDown
    txtDOSfilter.Focus()
    ContextDOSfilter.Show(sender, e.Location)
  End Sub

  ''' <summary>
  ''' A blank wildcard filter becomes *.* when the box loses focus, so once the user has visited the
  ''' field, OK does not store an empty filter.
  ''' </summary>
  Private Sub txtDOSfilter_LostFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txtDOSfilter.LostFocus
    If txtDOSfilter.Text = "" Then
      txtDOSfilter.Text = "*.*"
    End If
  End Sub

#End Region

End Class
