' Copies every setting of the globally selected workflow, gSelectedWorkflow, onto the controls of
' the properties form. FormInit calls initRunHours first, then chooses the trigger page, and only
' after that sets the enabled state, schedule grids, fixed five-minute slots, hotfolder list, file
' options, sort order and reject handling. For external triggers, the stored trigger properties
' are split into lTriggerData before UpdateTriggersProps is called. Any runtime error jumps to one
' handler, which shows a message and stops, so controls after the failing step keep whatever
' values they had before.
Option Strict Off
Option Explicit On

Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator

Partial Public Class frmProperties
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Init"

    Private Sub FormInit()
        On Error GoTo ErrorHandler

        Me.Text = "Workflow Properties • " & gSelectedWorkflow.Name

        initRunHours()

        navForm.SelectedPage = navFormCommon

        'Select trigger
        lTriggerProperties = gSelectedWorkflow.TriggerProperties
        ' The delimiter is the literal three-character sequence, not a pattern. For example,
        ' "A]|[B" gives ("A","B"). Element 0 names the external trigger page to select.
        lTriggerData = Split(lTriggerProperties, "]|[", -1, CompareMethod.Text)

        Select Case gSelectedWorkflow.Trigger
            Case enumTrigger.eExternal

                ' Only the first page whose caption equals lTriggerData(0) is selected and
                ' refreshed. If no caption matches, the current page stays and UpdateTriggersProps
                ' is not called.
                For Each page As KryptonPage In navMain.Pages

                    If page.Text = lTriggerData(0) Then
                        navMain.SelectedPage = page
                        UpdateTriggersProps()
                        Exit For
                    End If
                Next

            Case enumTrigger.eHotfolder
                navMain.SelectedPage = navMainHotfolder

            Case Else
                navMain.SelectedPage = navMainScheduled

        End Select

        ' The common tab is forced again after the trigger selection, so the form always opens on
        ' it.
        navForm.SelectedPage = navFormCommon
        panelExternal.Visible = False
        panelExternal.SendToBack()

        'Enabled
        Select Case gSelectedWorkflow.Enabled
            ' There is no Case Else. An unlisted value leaves all three radio buttons as they
            ' were.
            Case enumEnabled.eDisabled
                optDisabled.Checked = True
            Case enumEnabled.eEnabled
                optEnabled.Checked = True
            Case enumEnabled.eStandby
                optStandby.Checked = True
        End Select

        'Shared
        chkShared.Checked = gSelectedWorkflow.isShared

        'And description
        txtDescription.Text = gSelectedWorkflow.Description

        'And Stabletime
        txtStabletimer.Text = gSelectedWorkflow.StableTimer.ToString()

        'Setup RunHours
        If gSelectedWorkflow.RunDays <> "" Then
            ' Characters 0 to 6 map Monday to Sunday. CBool turns "1" into True and "0" into
            ' False. A shorter string or an unconvertible character raises an error and goes to
            ' ErrorHandler.
            chkMonday.Checked = CBool(gSelectedWorkflow.RunDays.Substring(0, 1))
            chkTuesday.Checked = CBool(gSelectedWorkflow.RunDays.Substring(1, 1))
            chkWednesday.Checked = CBool(gSelectedWorkflow.RunDays.Substring(2, 1))
            chkThursday.Checked = CBool(gSelectedWorkflow.RunDays.Substring(3, 1))
            chkFriday.Checked = CBool(gSelectedWorkflow.RunDays.Substring(4, 1))
            chkSaturday.Checked = CBool(gSelectedWorkflow.RunDays.Substring(5, 1))
            chkSunday.Checked = CBool(gSelectedWorkflow.RunDays.Substring(6, 1))
        End If
        If gSelectedWorkflow.RunTime <> "" Then
            ' There is one character per hour, and the index equals the hour: position 13 drives
            ' chk13. The same length and conversion rules as RunDays apply.
            chk00.Checked = CBool(gSelectedWorkflow.RunTime.Substring(0, 1))
            chk01.Checked = CBool(gSelectedWorkflow.RunTime.Substring(1, 1))
            chk02.Checked = CBool(gSelectedWorkflow.RunTime.Substring(2, 1))
            chk03.Checked = CBool(gSelectedWorkflow.RunTime.Substring(3, 1))
            chk04.Checked = CBool(gSelectedWorkflow.RunTime.Substring(4, 1))
            chk05.Checked = CBool(gSelectedWorkflow.RunTime.Substring(5, 1))
            chk06.Checked = CBool(gSelectedWorkflow.RunTime.Substring(6, 1))
            chk07.Checked = CBool(gSelectedWorkflow.RunTime.Substring(7, 1))
            chk08.Checked = CBool(gSelectedWorkflow.RunTime.Substring(8, 1))
            chk09.Checked = CBool(gSelectedWorkflow.RunTime.Substring(9, 1))
            chk10.Checked = CBool(gSelectedWorkflow.RunTime.Substring(10, 1))
            chk11.Checked = CBool(gSelectedWorkflow.RunTime.Substring(11, 1))
            chk12.Checked = CBool(gSelectedWorkflow.RunTime.Substring(12, 1))
            chk13.Checked = CBool(gSelectedWorkflow.RunTime.Substring(13, 1))
            chk14.Checked = CBool(gSelectedWorkflow.RunTime.Substring(14, 1))
            chk15.Checked = CBool(gSelectedWorkflow.RunTime.Substring(15, 1))
            chk16.Checked = CBool(gSelectedWorkflow.RunTime.Substring(16, 1))
            chk17.Checked = CBool(gSelectedWorkflow.RunTime.Substring(17, 1))
            chk18.Checked = CBool(gSelectedWorkflow.RunTime.Substring(18, 1))
            chk19.Checked = CBool(gSelectedWorkflow.RunTime.Substring(19, 1))
            chk20.Checked = CBool(gSelectedWorkflow.RunTime.Substring(20, 1))
            chk21.Checked = CBool(gSelectedWorkflow.RunTime.Substring(21, 1))
            chk22.Checked = CBool(gSelectedWorkflow.RunTime.Substring(22, 1))
            chk23.Checked = CBool(gSelectedWorkflow.RunTime.Substring(23, 1))
        End If

        lblInterval.Visible = True

        'FixedScheduling (Reset)
        chkFSenabled.Checked = False
        ' Fixed scheduling always starts switched off here, whatever slots are stored below.
        navFixedScheduling.Enabled = False
        cmbInterval.Text = gSelectedWorkflow.Interval

        ' This string is read without an empty check. It needs 12 characters, one per five-minute
        ' mark, so index 3 means minute 15. A shorter value sends control to ErrorHandler, and
        ' every setting from here down stays unfilled.
        chkFS00.Checked = CBool(gSelectedWorkflow.Fixed.Substring(0, 1))
        chkFS05.Checked = CBool(gSelectedWorkflow.Fixed.Substring(1, 1))
        chkFS10.Checked = CBool(gSelectedWorkflow.Fixed.Substring(2, 1))
        chkFS15.Checked = CBool(gSelectedWorkflow.Fixed.Substring(3, 1))
        chkFS20.Checked = CBool(gSelectedWorkflow.Fixed.Substring(4, 1))
        chkFS25.Checked = CBool(gSelectedWorkflow.Fixed.Substring(5, 1))
        chkFS30.Checked = CBool(gSelectedWorkflow.Fixed.Substring(6, 1))
        chkFS35.Checked = CBool(gSelectedWorkflow.Fixed.Substring(7, 1))
        chkFS40.Checked = CBool(gSelectedWorkflow.Fixed.Substring(8, 1))
        chkFS45.Checked = CBool(gSelectedWorkflow.Fixed.Substring(9, 1))
        chkFS50.Checked = CBool(gSelectedWorkflow.Fixed.Substring(10, 1))
        chkFS55.Checked = CBool(gSelectedWorkflow.Fixed.Substring(11, 1))


        'Autolog
        chkAutoLog.Checked = gSelectedWorkflow.AutoLog


        'AutoStop
        txtAutoStop.Text = gSelectedWorkflow.StopOnError.ToString()

        'Stabletime
        txtStabletimer.Text = gSelectedWorkflow.StableTimer.ToString()

        'Setup directories
        Dim strLongDirs() As String
        Dim LongDir As String

        cmbHotfolder.Items.Clear()
        cmbHotfolder.Text = ""
        ' Clearing the items and text first keeps directories from any earlier workflow out of the
        ' combo box.
        If gSelectedWorkflow.ScanDirectory <> "" Then

            'Check if more than one dir is specified
            strLongDirs = gSelectedWorkflow.ScanDirectory.Split(";"c)

            ' A single directory goes only into the Text, leaving Items empty, so the selection
            ' and highlight below are skipped. "C:\a;" splits into two elements, so it takes the
            ' Else branch: one item is added and selected, without Khaki.
            If strLongDirs.Length = 1 Then
                cmbHotfolder.Text = strLongDirs(0)
            Else
                For Each LongDir In strLongDirs
                    If LongDir <> "" Then cmbHotfolder.Items.Add(LongDir)
                Next
            End If


            If cmbHotfolder.Items.Count > 0 Then cmbHotfolder.SelectedIndex = 0
            ' Khaki marks that several directories are stored. For example, "C:\a;C:\b" adds two
            ' items and is highlighted.
            If cmbHotfolder.Items.Count > 1 Then cmbHotfolder.BackColor = Color.Khaki

        End If

        'Include subdirs
        chkIncludeSubdir.Checked = gSelectedWorkflow.IncludeSubdir
        chkIncludeHidden.Checked = gSelectedWorkflow.IncludeHiddenFiles
        chkSingleFileHandling.Checked = gSelectedWorkflow.SingleFileHandling

        'Setup Archivebit
        chkUseArchiveBit.Checked = gSelectedWorkflow.UseArchiveBit
        ' The archive options group is usable only while the archive-bit checkbox is ticked.
        grArchive.Enabled = chkUseArchiveBit.Checked
        ' Any value other than ArchiveBitOn selects the Off option.
        If gSelectedWorkflow.ArchiveBitOption = enumArchiveBitOption.ArchiveBitOn Then
            optArchiveOn.Checked = True
        Else
            optArchiveOff.Checked = True
        End If

        'Setup DirectoryTrigger
        chkDirTrigger.Checked = gSelectedWorkflow.DirectoryTrigger

        'Setup processing of Locked files
        chkAllowLockedFiles.Checked = gSelectedWorkflow.ProcessLockedFiles

        'Setup FirstFile
        Select Case gSelectedWorkflow.FileSortOrder
            ' There is no Case Else. An unlisted sort order leaves all six sort options untouched.
            Case enumFileOrder.OldestFirst
                optSortOldestFirst.Checked = True
            Case enumFileOrder.NewestFirst
                optSortNewestFirst.Checked = True
            Case enumFileOrder.SmallestFirst
                optSortSmallesFirst.Checked = True
            Case enumFileOrder.BiggestFirst
                optSortBiggestFirst.Checked = True
            Case enumFileOrder.FilenameAZ
                optSortAZ.Checked = True
            Case enumFileOrder.FilenameZA
                optSortZA.Checked = True
        End Select

        'Setup Filter and Rejects
        txtFilter.Text = gSelectedWorkflow.InputFilter
        txtRejectFilter.Text = gSelectedWorkflow.RejectFilter
        txtRejectDir.Text = gSelectedWorkflow.RejectedDirectory

        ' Only Skip, Remove and Move select an option. Any other value leaves the reject radio
        ' buttons unchanged.
        Select Case gSelectedWorkflow.RejectedOption
            Case enumRejectedOption.Skip
                optRejectSkip.Checked = True
            Case enumRejectedOption.Remove
                optRejectDelete.Checked = True
            Case enumRejectedOption.Move
                optRejectMove.Checked = True
        End Select

        ' This keeps the normal path from falling through into the error handler.
        Exit Sub
ErrorHandler:
        ' The form stays open after this message, partly filled, with every control past the
        ' failing step unchanged.
        MessageBox.Show(Err.Description, "FormInit", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

#End Region


End Class
