' Loads the workflow-command settings dialog. The workflow list is filled from gWorkflows, and
' every control is then set from the global string array garrData, which must be filled before the
' form loads. Each array slot maps to one control. Flag slots are converted from String to
' Boolean. Schedule slots pack one flag per character. The hotfolder slot holds a
' semicolon-separated list. An empty slot generally leaves the control at its designer default.
Partial Public Class frmCommandSetWorkflow
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Only reads garrData and gWorkflows. Nothing is written back here, so the form's other code
    ''' must read the controls to save changes.
    ''' </summary>
    Private Sub frmCommandSetWorkflow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Populate the Workflow list
        For Each thisWorkflow As clsWorkflow In gWorkflows
            ' The list is built in two passes so that all non-shared workflows come before all
            ' shared ones. Separator entries are skipped in both passes because they are not
            ' selectable workflows.
            If thisWorkflow.isShared = False Then
                If thisWorkflow.Enabled <> enumEnabled.eSeparator Then
                    cmbWorkflows.Items.Add(thisWorkflow.Name)
                End If
            End If
        Next

        ' The second pass appends the shared workflows after the non-shared ones.
        For Each thisWorkflow As clsWorkflow In gWorkflows
            If thisWorkflow.isShared = True Then
                If thisWorkflow.Enabled <> enumEnabled.eSeparator Then
                    cmbWorkflows.Items.Add(thisWorkflow.Name)
                End If
            End If
        Next

        'Set the Data from the Array 'garrData()
        ' Necessary: Flowrunner passed settings to this form using this array prior to form load!!!

        Select Case garrData(0)
            ' Any value other than "THIS" or "OTHER", including an empty one, selects the
            ' current-workflow option.
            Case "THIS"
                optCurrent.Checked = True
            Case "OTHER"
                optOther.Checked = True
            Case Else
                optCurrent.Checked = True
        End Select
        ' Setting Text rather than SelectedIndex lets a name not in the list still be shown.
        If garrData(1) <> "" Then cmbWorkflows.Text = garrData(1)
        ' The assignment relies on implicit String-to-Boolean conversion, so "True" or "1" checks
        ' the box and "False" or "0" clears it. The same holds for every chkEnabled line below.
        If garrData(2) <> "" Then chkEnabledEnabled.Checked = garrData(2)

        'Enable/Standby
        Select Case garrData(3)
            ' "2" selects standby and "1" selects enable. Anything else, including empty, selects
            ' disable.
            Case "2"
                optEnableStandby.Checked = True
            Case "1"
                optEnableEnable.Checked = True
            Case Else
                optEnableDisable.Checked = True
        End Select

        If garrData(4) <> "" Then chkEnabledInterval.Checked = garrData(4)
        ' Text slots are assigned even when empty, so an empty slot clears the box instead of
        ' keeping its default.
        txtScanInterval.Text = garrData(5)

        If garrData(6) <> "" Then chkEnabledStabletimer.Checked = garrData(6)
        txtStabletimer.Text = garrData(7)

        If garrData(8) <> "" Then chkEnabledRunDays.Checked = garrData(8)

        If garrData(9) <> "" Then
            ' Slot 9 must hold at least seven characters, Monday first. A shorter non-empty string
            ' makes Substring throw. Each character is converted on its own, so "1100000" checks
            ' Monday and Tuesday only.
            chkMonday.Checked = garrData(9).Substring(0, 1)
            chkTuesday.Checked = garrData(9).Substring(1, 1)
            chkWednesday.Checked = garrData(9).Substring(2, 1)
            chkThursday.Checked = garrData(9).Substring(3, 1)
            chkFriday.Checked = garrData(9).Substring(4, 1)
            chkSaturday.Checked = garrData(9).Substring(5, 1)
            chkSunday.Checked = garrData(9).Substring(6, 1)
        End If

        If garrData(10) <> "" Then chkEnabledRunHours.Checked = garrData(10)
        ' Slot 11 needs at least 24 characters, one per control from chk00 to chk23 in that order.
        If garrData(11) <> "" Then
            chk00.Checked = garrData(11).Substring(0, 1)
            chk01.Checked = garrData(11).Substring(1, 1)
            chk02.Checked = garrData(11).Substring(2, 1)
            chk03.Checked = garrData(11).Substring(3, 1)
            chk04.Checked = garrData(11).Substring(4, 1)
            chk05.Checked = garrData(11).Substring(5, 1)
            chk06.Checked = garrData(11).Substring(6, 1)
            chk07.Checked = garrData(11).Substring(7, 1)
            chk08.Checked = garrData(11).Substring(8, 1)
            chk09.Checked = garrData(11).Substring(9, 1)
            chk10.Checked = garrData(11).Substring(10, 1)
            chk11.Checked = garrData(11).Substring(11, 1)
            chk12.Checked = garrData(11).Substring(12, 1)
            chk13.Checked = garrData(11).Substring(13, 1)
            chk14.Checked = garrData(11).Substring(14, 1)
            chk15.Checked = garrData(11).Substring(15, 1)
            chk16.Checked = garrData(11).Substring(16, 1)
            chk17.Checked = garrData(11).Substring(17, 1)
            chk18.Checked = garrData(11).Substring(18, 1)
            chk19.Checked = garrData(11).Substring(19, 1)
            chk20.Checked = garrData(11).Substring(20, 1)
            chk21.Checked = garrData(11).Substring(21, 1)
            chk22.Checked = garrData(11).Substring(22, 1)
            chk23.Checked = garrData(11).Substring(23, 1)
        End If

        If garrData(12) <> "" Then chkEnabledFixed.Checked = garrData(12)
        ' Slot 13 needs at least twelve characters, one per control from chkFS00 to chkFS55 in the
        ' order listed.
        If garrData(13) <> "" Then
            chkFS00.Checked = garrData(13).Substring(0, 1)
            chkFS05.Checked = garrData(13).Substring(1, 1)
            chkFS10.Checked = garrData(13).Substring(2, 1)
            chkFS15.Checked = garrData(13).Substring(3, 1)
            chkFS20.Checked = garrData(13).Substring(4, 1)
            chkFS25.Checked = garrData(13).Substring(5, 1)
            chkFS30.Checked = garrData(13).Substring(6, 1)
            chkFS35.Checked = garrData(13).Substring(7, 1)
            chkFS40.Checked = garrData(13).Substring(8, 1)
            chkFS45.Checked = garrData(13).Substring(9, 1)
            chkFS50.Checked = garrData(13).Substring(10, 1)
            chkFS55.Checked = garrData(13).Substring(11, 1)
        End If

        If garrData(14) <> "" Then chkEnabledHotfolder.Checked = garrData(14)
        If garrData(15) <> "" Then
            'Add the hotfolders!
            Dim splHF() As String = garrData(15).Split(";"c)
            ' A single entry goes into the editable text and is not added as a list item. For
            ' example, "C:\In" gives a one-element split. "A;B" adds two items, which selects "A"
            ' and turns the box khaki. "A;" splits into "A" and an empty string, so only "A" is
            ' added and no highlight is applied.
            If splHF.Length = 1 Then
                cmbHotfolder.Text = splHF(0)
            Else
                For Each HF As String In splHF
                    If HF <> "" Then cmbHotfolder.Items.Add(HF)
                Next
            End If
            ' The first item is shown whenever the list path added at least one entry.
            If cmbHotfolder.Items.Count > 0 Then cmbHotfolder.SelectedIndex = 0
            ' The khaki background marks that more than one hotfolder is configured.
            If cmbHotfolder.Items.Count > 1 Then cmbHotfolder.BackColor = Color.Khaki
        End If

        If garrData(16) <> "" Then chkEnabledHotfolderOptions.Checked = garrData(16)
        If garrData(17) <> "" Then chkIncludeSubdir.Checked = garrData(17)
        If garrData(18) <> "" Then chkAllowLockedFiles.Checked = garrData(18)
        If garrData(19) <> "" Then chkIncludeHidden.Checked = garrData(19)
        If garrData(20) <> "" Then chkSingleFileHandling.Checked = garrData(20)
        If garrData(21) <> "" Then chkEnabledFilter.Checked = garrData(21)
        txtFilter.Text = garrData(22)
        If garrData(23) <> "" Then chkEnabledSortOrder.Checked = garrData(23)
        ' An empty or unrecognised sort key falls back to oldest-first.
        Select Case garrData(24)
            Case "NEWEST"
                optSortNewestFirst.Checked = True
            Case "SMALLEST"
                optSortSmallesFirst.Checked = True
            Case "BIGGEST"
                optSortBiggestFirst.Checked = True
            Case "AZ"
                optSortAZ.Checked = True
            Case "ZA"
                optSortZA.Checked = True
            Case Else
                optSortOldestFirst.Checked = True
        End Select
        If garrData(25) <> "" Then chkEnabledValue.Checked = garrData(25)
        ' This is assigned unconditionally like the other text slots, and it is the last slot
        ' read, so garrData must have at least 27 entries.
        txtWorkflowValue.Text = garrData(26)

    End Sub

End Class
