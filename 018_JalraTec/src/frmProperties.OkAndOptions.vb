' Edits one workflow held in the shared gSelectedWorkflow through a dialog. The OK handler reads
' every control back into that object: it encodes the schedule checkboxes as strings of '0' and
' '1', joins the hotfolder list with semicolons, and derives Trigger and TriggerType from the
' selected page and the interval text. It then marks gDocument as changed, reloads the workflow
' list and closes the form. The other handlers keep the controls consistent while the user edits:
' the fixed-scheduling checkbox and the interval combo set each other, panels and groups follow
' related choices, and popup menus and folder or filter dialogs fill text fields. FormInit runs on
' the Shown event, and select-all and unselect-all menu items reuse the SetDays, SetHours and
' SetFixed helpers.
Imports System.IO

Partial Public Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


#Region "Properties Form"

    ''' <summary>
    ''' Saves the dialog into gSelectedWorkflow field by field, in the order shown, and closes the
    ''' form only if every step succeeds.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' Any runtime error jumps to Err_Save, for example CInt on a non-numeric auto-stop value.
        ' Assignments made before the error stay on gSelectedWorkflow, and the form stays open.
        On Error GoTo Err_Save

        'Trigger Properties
        Select Case navMain.SelectedPage.Text
            ' The trigger is chosen by the caption of the selected main page. Any caption other
            ' than "Scheduled" or "Hotfolder" is treated as an external trigger.
            Case "Scheduled" : gSelectedWorkflow.Trigger = enumTrigger.eScheduled
            Case "Hotfolder" : gSelectedWorkflow.Trigger = enumTrigger.eHotfolder
            Case Else : gSelectedWorkflow.Trigger = enumTrigger.eExternal
        End Select

        ' Copies the form-level trigger properties object onto the workflow as it stands, without
        ' reading any control here.
        gSelectedWorkflow.TriggerProperties = lTriggerProperties

        gSelectedWorkflow.isShared = chkShared.Checked

        'Enabled Property
        If optEnabled.Checked Then
            gSelectedWorkflow.Enabled = enumEnabled.eEnabled
        ElseIf optDisabled.Checked Then
            gSelectedWorkflow.Enabled = enumEnabled.eDisabled
        ElseIf optStandby.Checked Then
            gSelectedWorkflow.Enabled = enumEnabled.eStandby
        End If


        'Schedule
        gSelectedWorkflow.Description = txtDescription.Text
        ' Interval keeps the combo text exactly as typed: a number, a marker such as "*FIXED*", or
        ' text containing ':' or '-'. The trigger type is derived from this string near the end of
        ' the method.
        gSelectedWorkflow.Interval = cmbInterval.Text

        'Wochentage
        If chkMonday.Checked = True Then
            ' RunDays becomes a seven-character mask, Monday first, with '1' for a checked day.
            ' For example, Monday and Friday checked gives "1000100". The first day assigns and
            ' every later day appends, so the order of these blocks defines the format.
            gSelectedWorkflow.RunDays = "1"
        Else
            gSelectedWorkflow.RunDays = "0"
        End If
        If chkTuesday.Checked = True Then
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "1"
        Else
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "0"
        End If
        If chkWednesday.Checked = True Then
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "1"
        Else
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "0"
        End If
        If chkThursday.Checked = True Then
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "1"
        Else
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "0"
        End If
        If chkFriday.Checked = True Then
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "1"
        Else
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "0"
        End If
        If chkSaturday.Checked = True Then
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "1"
        Else
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "0"
        End If
        If chkSunday.Checked = True Then
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "1"
        Else
            gSelectedWorkflow.RunDays = gSelectedWorkflow.RunDays & "0"
        End If


        'Uhrzeiten
        If chk00.Checked = True Then
            ' RunTime becomes a 24-character mask, one character per checkbox from chk00 to chk23
            ' in that order. For example, only chk00 and chk23 checked gives '1', then 22 zeros,
            ' then '1'.
            gSelectedWorkflow.RunTime = "1"
        Else
            gSelectedWorkflow.RunTime = "0"
        End If
        If chk01.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk02.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk03.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk04.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk05.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk06.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk07.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk08.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk09.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk10.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk11.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk12.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk13.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk14.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk15.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk16.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk17.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk18.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk19.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk20.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk21.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk22.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If
        If chk23.Checked = True Then
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "1"
        Else
            gSelectedWorkflow.RunTime = gSelectedWorkflow.RunTime & "0"
        End If

        ' Fixed becomes a 12-character mask, one character per checkbox from chkFS00 to chkFS55 in
        ' that order. The check below compares against all twelve zeros, so its length must stay
        ' in step with these blocks.
        If chkFS00.Checked = True Then
            gSelectedWorkflow.Fixed = "1"
        Else
            gSelectedWorkflow.Fixed = "0"
        End If
        If chkFS05.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS10.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS15.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS20.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS25.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS30.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS35.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS40.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS45.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS50.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If
        If chkFS55.Checked = True Then
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "1"
        Else
            gSelectedWorkflow.Fixed = gSelectedWorkflow.Fixed & "0"
        End If

        'Check Fixed
        If gSelectedWorkflow.Interval = "*FIXED*" And gSelectedWorkflow.Fixed = "000000000000" Then
            ' Rejects fixed scheduling with no slot checked. The form stays open and
            ' gSelectedWorkflow is not saved to the document, but the fields already assigned
            ' above keep their new values.
            MessageBox.Show("No run-times configured for Fixed Scheduling!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        'Logging
        gSelectedWorkflow.AutoLog = chkAutoLog.Checked

        'Fehlerhaftes Ablage
        gSelectedWorkflow.StopOnError = CInt(txtAutoStop.Text)

        'Verzeichnisse
        If cmbHotfolder.Items.Count > 0 Then
            ' With entries in the hotfolder list, the typed combo text is ignored and the entries
            ' are joined, each followed by ';'. Two entries "C:\a" and "C:\b" give "C:\a;C:\b;".
            gSelectedWorkflow.ScanDirectory = ""
            Dim oDir As Object
            For Each oDir In cmbHotfolder.Items
                gSelectedWorkflow.ScanDirectory = gSelectedWorkflow.ScanDirectory & (oDir & ";")
            Next
            ' Only a single entry has its trailing ';' removed, so one entry "C:\a" gives "C:\a".
            ' With two or more entries, the final ';' stays.
            If cmbHotfolder.Items.Count = 1 Then gSelectedWorkflow.ScanDirectory = gSelectedWorkflow.ScanDirectory.Substring(0, gSelectedWorkflow.ScanDirectory.Length - 1)
        Else
            ' With an empty list, whatever is typed in the combo, including an empty string,
            ' becomes the scan directory.
            gSelectedWorkflow.ScanDirectory = cmbHotfolder.Text
        End If
        gSelectedWorkflow.IncludeSubdir = chkIncludeSubdir.Checked
        ' CLng fails on non-numeric text, which jumps to Err_Save. The popup menu writes "20" for
        ' the default and "-1" to disable.
        gSelectedWorkflow.StableTimer = CLng(txtStabletimer.Text)
        gSelectedWorkflow.SingleFileHandling = chkSingleFileHandling.Checked
        gSelectedWorkflow.ProcessLockedFiles = chkAllowLockedFiles.Checked
        gSelectedWorkflow.IncludeHiddenFiles = chkIncludeHidden.Checked
        gSelectedWorkflow.UseArchiveBit = chkUseArchiveBit.Checked
        ' Only the On option is tested, so any other state stores ArchiveBitOff.
        If optArchiveOn.Checked = True Then
            gSelectedWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn
        Else
            gSelectedWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOff
        End If
        gSelectedWorkflow.DirectoryTrigger = chkDirTrigger.Checked

        'Filter
        gSelectedWorkflow.InputFilter = txtFilter.Text
        gSelectedWorkflow.RejectFilter = txtRejectFilter.Text

        'Reject Options
        If optRejectSkip.Checked Then
            gSelectedWorkflow.RejectedOption = enumRejectedOption.Skip
        ElseIf optRejectMove.Checked Then
            gSelectedWorkflow.RejectedOption = enumRejectedOption.Move
        Else
            gSelectedWorkflow.RejectedOption = enumRejectedOption.Remove
        End If

        gSelectedWorkflow.RejectedDirectory = txtRejectDir.Text

        ' The sort order falls through to FilenameZA when none of the first five options is
        ' checked.
        If optSortOldestFirst.Checked Then
            gSelectedWorkflow.FileSortOrder = enumFileOrder.OldestFirst
        ElseIf optSortNewestFirst.Checked Then
            gSelectedWorkflow.FileSortOrder = enumFileOrder.NewestFirst
        ElseIf optSortSmallesFirst.Checked Then
            gSelectedWorkflow.FileSortOrder = enumFileOrder.SmallestFirst
        ElseIf optSortBiggestFirst.Checked Then
            gSelectedWorkflow.FileSortOrder = enumFileOrder.BiggestFirst
        ElseIf optSortAZ.Checked Then
            gSelectedWorkflow.FileSortOrder = enumFileOrder.FilenameAZ
        Else
            gSelectedWorkflow.FileSortOrder = enumFileOrder.FilenameZA
        End If


        'SetTriggerType
        If gSelectedWorkflow.Interval = "*ON-STARTUP*" Then
            gSelectedWorkflow.TriggerType = enumTriggerType.eStartup
        ElseIf gSelectedWorkflow.Interval = "*ON-SHUTDOWN*" Then
            gSelectedWorkflow.TriggerType = enumTriggerType.eShutdown
        ElseIf gSelectedWorkflow.Interval = "*FIXED*" OrElse gSelectedWorkflow.Interval.Contains(":FIXED") Then
            gSelectedWorkflow.TriggerType = enumTriggerType.eFixed
        Else
            gSelectedWorkflow.TriggerType = enumTriggerType.eNormal
        End If

        ' Flags the document as changed, then reloads the workflow list, passing the edited
        ' workflow's name.
        gDocument.Changed()
        LoadWorkflows(gSelectedWorkflow.Name)

        Me.Close()
        ' Leaves before the label so the successful path does not show the error message box.
        Exit Sub

Err_Save:
        ' Shows the runtime error text. The form is not closed, so the user can correct the input
        ' and press OK again.
        MessageBox.Show(Err.Description, "FormSave", MessageBoxButtons.OK, MessageBoxIcon.Error)


    End Sub

    Private Sub cmdCancel_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Closes without writing to gSelectedWorkflow. Trigger properties are copied back only by
        ' the OK handler.
        Me.Close()
    End Sub


    Private Sub chkFSenabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFSenabled.CheckedChanged

        ' Enables the fixed-slot page only while fixed scheduling is on, and hides the interval
        ' label at the same time.
        navFixedScheduling.Enabled = chkFSenabled.Checked
        lblInterval.Visible = Not chkFSenabled.Checked

        If chkFSenabled.Checked Then
            ' Setting the combo text fires cmbInterval_TextChanged, which sets this checkbox to
            ' the same value it already has. No further CheckedChanged is raised, so the two
            ' handlers do not loop. "30" lands in the Case Else branch there and keeps fixed
            ' scheduling off.
            cmbInterval.Text = "*FIXED*"
        Else
            cmbInterval.Text = "30"
        End If

    End Sub


    Private Sub chkUserArchiveBit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseArchiveBit.CheckedChanged
        ' The on/off archive options are editable only while the archive bit is used; the saved
        ' option is still read by the OK handler either way.
        grArchive.Enabled = chkUseArchiveBit.Checked
    End Sub

    Private Sub txtRejectFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRejectFilter.TextChanged

        ' Reject handling options are editable only when a reject filter is present. A filter of
        ' only spaces counts as present.
        If txtRejectFilter.Text = "" Then
            grReject.Enabled = False
        Else
            grReject.Enabled = True
        End If

    End Sub


    Private Sub kbBrowseLogdir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kbBrowseLogdir.Click

        ' Errors from the dialog, such as an invalid starting path, are ignored and leave the
        ' combo unchanged.
        On Error Resume Next

        With FolderBrowserDialog
            ' Starts browsing from the current combo text, or from the folder of the running
            ' executable when the combo is empty.
            If cmbHotfolder.Text <> "" Then
                .SelectedPath = cmbHotfolder.Text
            Else
                .SelectedPath = Path.GetDirectoryName(Application.ExecutablePath)
            End If
            .Description = "Select Hotfolder"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                cmbHotfolder.Text = .SelectedPath
            End If

        End With

    End Sub


    Private Sub cmdHotfolderAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHotfolderAdd.Click
        On Error Resume Next

        ' Adds the typed path only when it is not blank and not already an exact match of a list
        ' entry. Because And does not short-circuit, both tests always run.
        If (cmbHotfolder.Text.Trim <> "") And cmbHotfolder.Items.Contains(cmbHotfolder.Text) = False Then
            cmbHotfolder.Items.Add(cmbHotfolder.Text)
        End If

        ' Highlights the combo once it holds more than one directory. The OK handler then saves
        ' the joined list instead of the typed text.
        If cmbHotfolder.Items.Count > 1 Then cmbHotfolder.BackColor = Drawing.Color.Khaki

    End Sub

    Private Sub cmdHotfolderRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHotfolderRemove.Click

        ' Does nothing when no entry is selected. After a removal, the first remaining entry is
        ' selected, or the text is cleared when the list is empty.
        If cmbHotfolder.SelectedItem IsNot Nothing Then
            cmbHotfolder.Items.Remove(cmbHotfolder.SelectedItem)
            If cmbHotfolder.Items.Count > 0 Then
                cmbHotfolder.SelectedItem = cmbHotfolder.Items.Item(0)
            Else
                cmbHotfolder.Text = ""
            End If
        End If

    End Sub

    Private Sub cmdBrowseRejectDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseRejectDir.Click
        On Error Resume Next

        With FolderBrowserDialog

            ' Starts from the current reject directory, or from the executable's folder when the
            ' field is empty.
            If txtRejectDir.Text <> "" Then
                .SelectedPath = txtRejectDir.Text
            Else
                .SelectedPath = Path.GetDirectoryName(Application.ExecutablePath)
            End If
            .Description = "Select Directory"

            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtRejectDir.Text = .SelectedPath
            End If

        End With

    End Sub

    Private Sub picPopupHotfolder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPopupHotfolder.MouseDown
        ' Focuses the combo and clears its text selection before the shared popup menu opens at
        ' the click point.
        cmbHotfolder.Focus()
        cmbHotfolder.SelectionLength = 0

        ManagerContextPopupMenu.Show(sender, e.Location)

    End Sub

    Private Sub mnuStabletimerDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStabletimerDefault.Click
        txtStabletimer.Text = "20"
    End Sub

    Private Sub mnuStabletimerDisable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStabletimerDisable.Click
        txtStabletimer.Text = "-1"
    End Sub

    Private Sub picPopupStabletimer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPopupStabletimer.MouseDown
        ' Opens the stable-timer menu whose items write "20" or "-1" into the text box.
        cmStabletimer.Show(picPopupStabletimer, e.Location)
    End Sub

    Private Sub picFilter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFilter.MouseDown
        ' Focus moves to the text box first, so the shared popup menu appears alongside the field
        ' it serves.
        txtFilter.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picFilterReject_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFilterReject.MouseDown
        txtRejectFilter.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picRejectMove_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRejectMove.MouseDown
        txtRejectDir.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub cmdREfilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdREfilter.Click
        ' The same shared editor form serves both filter fields. It is prefilled and shown
        ' modally, and its result is copied back only when the user did not cancel.
        frmEditFilter.txtFilter.Text = txtFilter.Text
        frmEditFilter.ShowDialog()

        If Not frmEditFilter.isCanceled Then
            txtFilter.Text = frmEditFilter.strData
        End If
    End Sub

    Private Sub cmdREReject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdREReject.Click
        ' Uses the same editor form as the input filter, here for the reject filter. Setting the
        ' text fires txtRejectFilter_TextChanged, which re-evaluates the reject group.
        frmEditFilter.txtFilter.Text = txtRejectFilter.Text
        frmEditFilter.ShowDialog()

        If Not frmEditFilter.isCanceled Then
            txtRejectFilter.Text = frmEditFilter.strData
        End If
    End Sub

    Private Sub frmProperties_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' FormInit runs on Shown, after which the description text is selected so typing replaces
        ' it.
        FormInit()
        txtDescription.Focus()
        txtDescription.SelectAll()
    End Sub

    Private Sub cmDaysSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDaysSelectAll.Click
        SetDays(True)
    End Sub

    ''' <summary>
    ''' Sets every day checkbox to the same state; used by the select-all and unselect-all menu
    ''' items.
    ''' </summary>
    Private Sub SetDays(ByVal bChecked As Boolean)
        chkMonday.Checked = bChecked
        chkTuesday.Checked = bChecked
        chkWednesday.Checked = bChecked
        chkThursday.Checked = bChecked
        chkFriday.Checked = bChecked
        chkSaturday.Checked = bChecked
        chkSunday.Checked = bChecked
    End Sub

    Private Sub cmDaysUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmDaysUnselectAll.Click
        SetDays(False)
    End Sub

    ''' <summary>
    ''' Sets all 24 hour checkboxes to one state. These are the checkboxes encoded into RunTime by
    ''' the OK handler.
    ''' </summary>
    Private Sub SetHours(ByVal bChecked As Boolean)
        chk00.Checked = bChecked
        chk01.Checked = bChecked
        chk02.Checked = bChecked
        chk03.Checked = bChecked
        chk04.Checked = bChecked
        chk05.Checked = bChecked
        chk06.Checked = bChecked
        chk07.Checked = bChecked
        chk08.Checked = bChecked
        chk09.Checked = bChecked
        chk10.Checked = bChecked
        chk11.Checked = bChecked
        chk12.Checked = bChecked
        chk13.Checked = bChecked
        chk14.Checked = bChecked
        chk15.Checked = bChecked
        chk16.Checked = bChecked
        chk17.Checked = bChecked
        chk18.Checked = bChecked
        chk19.Checked = bChecked
        chk20.Checked = bChecked
        chk21.Checked = bChecked
        chk22.Checked = bChecked
        chk23.Checked = bChecked
    End Sub

    ''' <summary>
    ''' Every hour starts selected, as in a new workflow; FormInit then applies the saved RunTime.
    ''' </summary>
    Private Sub initRunHours()
        SetHours(True)
    End Sub

    Private Sub cmRunHoursSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRunHoursSelectAll.Click
        SetHours(True)
    End Sub

    Private Sub cmRunHoursUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmRunHoursUnselectAll.Click
        SetHours(False)
    End Sub

    ''' <summary>
    ''' Sets all twelve fixed-slot checkboxes. Clearing them all and pressing OK with "*FIXED*"
    ''' triggers the warning in the OK handler.
    ''' </summary>
    Private Sub SetFixed(ByVal bChecked As Boolean)
        chkFS00.Checked = bChecked
        chkFS05.Checked = bChecked
        chkFS10.Checked = bChecked
        chkFS15.Checked = bChecked
        chkFS20.Checked = bChecked
        chkFS25.Checked = bChecked
        chkFS30.Checked = bChecked
        chkFS35.Checked = bChecked
        chkFS40.Checked = bChecked
        chkFS45.Checked = bChecked
        chkFS50.Checked = bChecked
        chkFS55.Checked = bChecked
    End Sub

    Private Sub cmFixedSelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmFixedSelectAll.Click
        SetFixed(True)
    End Sub

    Private Sub cmFixedUnselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmFixedUnselectAll.Click
        SetFixed(False)
    End Sub

    Private Sub navForm_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles navForm.SelectedPageChanged
        ' On the trigger page, the note is shown, and the external panel is shown only when the
        ' main navigator is past its first two pages, the same rule navMain_SelectedPageChanged
        ' uses. On any other page, both are hidden.
        If navForm.SelectedPage.Text = "Trigger Properties" Then
            lblNote.Visible = True

            If navMain.SelectedIndex < 2 Then
                panelExternal.Visible = False
                panelExternal.SendToBack()
            Else
                panelExternal.Visible = True
                panelExternal.BringToFront()
            End If
        Else
            lblNote.Visible = False
            panelExternal.Visible = False
            panelExternal.SendToBack()
        End If
    End Sub

    Private Sub cmbInterval_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInterval.TextChanged
        ' Keeps the fixed-scheduling checkbox in step with typed or picked interval text. Startup
        ' and shutdown markers turn it off and hide the label; "*FIXED*" turns it on.
        Select Case cmbInterval.Text
            Case "*ON-STARTUP*", "*ON-SHUTDOWN*"
                lblInterval.Visible = False
                chkFSenabled.Checked = False

            Case "*FIXED*"
                lblInterval.Visible = False
                chkFSenabled.Checked = True

            Case Else
                chkFSenabled.Checked = False

                ' The interval label is shown only for text without ':' or '-'. For example, "30"
                ' shows it and "08:00" hides it.
                If cmbInterval.Text.Contains(":") Or cmbInterval.Text.Contains("-") Then
                    lblInterval.Visible = False
                Else
                    lblInterval.Visible = True
                End If

        End Select

    End Sub

    Private Sub navMain_SelectedPageChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles navMain.SelectedPageChanged
        ' The first two main pages hide the external panel. Later pages look up the trigger in
        ' gTriggers by the page caption, so that caption must be a key there.
        If navMain.SelectedIndex < 2 Then
            panelExternal.Visible = False
            panelExternal.SendToBack()
        Else
            cmdSetupTrigger.Values.Image = gTriggers(navMain.SelectedPage.Text).TriggerImageLarge
            cmdSetupTrigger.Text = navMain.SelectedPage.Text & " Properties"
            ' Refreshes the external trigger properties after the button image and caption are
            ' updated for the newly selected trigger.
            UpdateTriggersProps()
            panelExternal.Visible = True
            panelExternal.BringToFront()
        End If

    End Sub

#End Region

End Class
