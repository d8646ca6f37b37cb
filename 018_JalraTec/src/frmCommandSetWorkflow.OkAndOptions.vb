' Collects a workflow command's settings from a tabbed Krypton dialog and, when OK is pressed,
' packs them into gData as one string of fields separated by "]|[". Each page has an "enabled"
' check box whose flag is written as 1 or 0 ahead of that page's values, always in the same fixed
' order. Check box handlers add an asterisk to the title of each page whose enable box is ticked,
' so the user can see which pages take part. Popup pictures and menu items fill in text boxes or
' open context menus, and the SelectAll/UnselectAll menu items toggle whole groups of check boxes
' through SetDays, SetHours and SetFixed. Cancel closes the dialog without touching gData.
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmCommandSetWorkflow
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region " Save Data to Ini String "

    ''' <summary>
    ''' Builds 27 fields in this order: target (THIS/OTHER), workflow name, then for each page its
    ''' enable flag followed by its values: enable mode, interval, stabletimer, day mask, hour mask,
    ''' five-minute mask, hotfolder list, four hotfolder options, filter flag and text, sort key,
    ''' and workflow value. Every field except the last is followed by "]|[". Any reader of gData
    ''' must split it in this same order, so adding or reordering fields here shifts every later
    ''' field.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        Dim strTemp As String = ""

        ' gData is assigned here rather than appended to, so whatever it held before is discarded
        ' and the string always starts fresh with THIS or OTHER.
        If optCurrent.Checked = True Then
            gData = "THIS]|["
        Else
            gData = "OTHER]|["
        End If

        ' The combo text is written even when THIS is chosen and the combo is disabled, so field 2
        ' may hold a leftover name that the THIS case carries along.
        gData &= cmbWorkflows.Text & "]|["

        'Page Enabled
        If chkEnabledEnabled.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' A three-way value: 1 when the enable option is checked, 0 when the disable option is
        ' checked, and 2 when neither of them is checked.
        If optEnableEnable.Checked = True Then
            gData &= "1]|["
        Else
            If optEnableDisable.Checked = True Then
                gData &= "0]|["
            Else
                gData &= "2]|["
            End If
        End If


        'Page Interval
        If chkEnabledInterval.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' The interval is written exactly as typed, so it can be a number such as "20", a keyword
        ' such as "*FIXED*", or a date pattern filled in from the interval menu.
        gData &= txtScanInterval.Text & "]|["

        'Page stabletimer
        If chkEnabledStabletimer.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        gData &= txtStabletimer.Text & "]|["

        'Page Run days
        If chkEnabledRunDays.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' The seven day boxes form a single field with no separators, Monday first and Sunday
        ' last; for example, ticking only Monday and Friday gives "1000100".
        If chkMonday.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkTuesday.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkWednesday.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkThursday.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFriday.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkSaturday.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkSunday.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        'Page Run Hours
        If chkEnabledRunHours.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' Twenty-four characters, one per hour, where the character at position n is chk(n); for
        ' example, ticking only 08 and 17 puts a "1" at positions 8 and 17 and "0" everywhere
        ' else.
        If chk00.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk01.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk02.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk03.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk04.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk05.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk06.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk07.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk08.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk09.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk10.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk11.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk12.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk13.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk14.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk15.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk16.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk17.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk18.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk19.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk20.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk21.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk22.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chk23.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        'Page Fixed Scheduling
        If chkEnabledFixed.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' Twelve characters, one per five-minute mark from 00 to 55; for example, ticking only
        ' FS15 and FS45 gives "000100000100".
        If chkFS00.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS05.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS10.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS15.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS20.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS25.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS30.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS35.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS40.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS45.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS50.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If
        If chkFS55.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        'Page Hotfolder
        If chkEnabledHotfolder.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        'Collect all Hotfolders to a ";" delimited String
        If cmbHotfolder.Items.Count > 0 Then
            strTemp = ""
            For Each obj As Object In cmbHotfolder.Items
                strTemp &= obj & ";"
            Next

            ' Only a single-item list loses its trailing semicolon: ["C:\a"] gives "C:\a", while
            ' ["C:\a","C:\b"] gives "C:\a;C:\b;".
            If cmbHotfolder.Items.Count = 1 Then strTemp = strTemp.Substring(0, strTemp.Length - 1)

            gData &= strTemp & "]|["
        Else
            ' With an empty list, the text typed in the combo becomes the field even though it was
            ' never added with the Add button.
            gData &= cmbHotfolder.Text & "]|["
        End If

        'Page Hotfolder Options
        If chkEnabledHotfolderOptions.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        If chkIncludeSubdir.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        If chkAllowLockedFiles.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        If chkIncludeHidden.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        If chkSingleFileHandling.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        If chkEnabledFilter.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If
        gData &= txtFilter.Text & "]|["

        'Page Sort Order
        If chkEnabledSortOrder.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        ' The first checked sort option wins, in the order oldest, newest, smallest, biggest, AZ;
        ' if none of those five is checked, ZA is written.
        If optSortOldestFirst.Checked = True Then
            gData &= "OLDEST]|["
        Else
            If optSortNewestFirst.Checked = True Then
                gData &= "NEWEST]|["
            Else
                If optSortSmallesFirst.Checked = True Then
                    gData &= "SMALLEST]|["
                Else
                    If optSortBiggestFirst.Checked = True Then
                        gData &= "BIGGEST]|["
                    Else
                        If optSortAZ.Checked = True Then
                            gData &= "AZ]|["
                        Else
                            gData &= "ZA]|["
                        End If
                    End If
                End If
            End If
        End If

        'Page Workflow Value
        If chkEnabledValue.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If
        ' The last field has no trailing separator, so an empty workflow value leaves gData ending
        ' in "]|[".
        gData &= txtWorkflowValue.Text

        ' Setting DialogResult on a form shown with ShowDialog closes it and returns OK to the
        ' caller, with gData already filled in.
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' gData is left as it was; only the Cancel result is returned.
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region " chk items "

    ''' <summary>
    ''' Every enable check box handler below uses this same pattern: a trailing asterisk on the page
    ''' title marks the page as switched on.
    ''' </summary>
    Private Sub chkEnabledEnabled_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledEnabled.CheckedChanged
        If chkEnabledEnabled.Checked = True Then
            pageEnabled.Text = "Enabled*"
        Else
            pageEnabled.Text = "Enabled"
        End If
    End Sub

    Private Sub txtScanInterval_TextChanged(sender As Object, e As EventArgs) Handles txtScanInterval.TextChanged
        ' Hides lblInterval for the three keyword values and for date patterns, and shows it only
        ' for other text such as a plain number.
        Select Case txtScanInterval.Text
            Case "*ON-STARTUP*"
                lblInterval.Visible = False
            Case "*ON-SHUTDOWN*"
                lblInterval.Visible = False
            Case "*FIXED*"
                lblInterval.Visible = False
            Case Else
                ' Both templates from the interval menu match this test: "dd-mm-yyyy" contains
                ' "-", and "dd-mm-yyyy hh:mm" contains both "-" and ":". Or evaluates both sides,
                ' which is harmless here.
                If txtScanInterval.Text.Contains(":") Or txtScanInterval.Text.Contains("-") Then
                    lblInterval.Visible = False
                Else
                    lblInterval.Visible = True
                End If
        End Select
    End Sub

    Private Sub picInterval_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picInterval.MouseDown
        ' Opens the interval menu at the click point, relative to the picture that was clicked.
        cmInterval.Show(sender, e.Location)
    End Sub

    Private Sub chkEnabledInterval_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledInterval.CheckedChanged
        If chkEnabledInterval.Checked = True Then
            pageInterval.Text = "Interval*"
        Else
            pageInterval.Text = "Interval"
        End If
    End Sub

    Private Sub picPopupStabletimer_MouseDown(sender As Object, e As MouseEventArgs) Handles picPopupStabletimer.MouseDown
        ' Focus moves to the text box before the shared ContextPopupMenu opens, so that box is the
        ' active control while the menu is showing.
        txtStabletimer.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub chkEnabledStabletimer_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledStabletimer.CheckedChanged
        If chkEnabledStabletimer.Checked = True Then
            pageStabletimer.Text = "Stabletimer*"
        Else
            pageStabletimer.Text = "Stabletimer"
        End If
    End Sub

    Private Sub chkEnabledRunDays_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledRunDays.CheckedChanged
        If chkEnabledRunDays.Checked = True Then
            pageRunDays.Text = "Valid Run Days*"
        Else
            pageRunDays.Text = "Valid Run Days"
        End If
    End Sub

    Private Sub chkEnabledRunHours_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledRunHours.CheckedChanged
        If chkEnabledRunHours.Checked = True Then
            pageRunHours.Text = "Valid Run Hours*"
        Else
            pageRunHours.Text = "Valid Run Hours"
        End If
    End Sub

    Private Sub chkEnabledFixed_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledFixed.CheckedChanged
        If chkEnabledFixed.Checked = True Then
            pageFixedScheduling.Text = "Fixed Scheduling*"
        Else
            pageFixedScheduling.Text = "Fixed Scheduling"
        End If
    End Sub

    Private Sub picPopupHotfolder_MouseDown(sender As Object, e As MouseEventArgs) Handles picPopupHotfolder.MouseDown
        cmbHotfolder.Focus()
        ' Clearing the selection stops the combo text from appearing highlighted after Focus.
        cmbHotfolder.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub kbBrowseLogdir_Click(sender As Object, e As EventArgs) Handles kbBrowseLogdir.Click
        ' Any error in this handler, such as a bad starting path, is skipped and execution goes on
        ' to the next statement.
        On Error Resume Next
        With FolderBrowserDialog
            If cmbHotfolder.Text <> "" Then
                .SelectedPath = cmbHotfolder.Text
            Else
                ' With no hotfolder typed, the browser starts in the folder of the running
                ' executable.
                .SelectedPath = IO.Path.GetDirectoryName(Application.ExecutablePath)
            End If
            .Description = "Select Hotfolder"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                cmbHotfolder.Text = .SelectedPath
            End If

        End With
    End Sub

    Private Sub cmdHotfolderRemove_Click(sender As Object, e As EventArgs) Handles cmdHotfolderRemove.Click
        ' Does nothing when no item is selected. After a removal, the first remaining item is
        ' selected, or the text is cleared when the list is empty.
        If cmbHotfolder.SelectedItem IsNot Nothing Then
            cmbHotfolder.Items.Remove(cmbHotfolder.SelectedItem)

            If cmbHotfolder.Items.Count > 0 Then
                cmbHotfolder.SelectedItem = cmbHotfolder.Items(0)
            Else
                cmbHotfolder.Text = ""
            End If
        End If
    End Sub

    Private Sub cmdHotfolderAdd_Click(sender As Object, e As EventArgs) Handles cmdHotfolderAdd.Click
        On Error Resume Next

        ' Blank or whitespace-only text is refused, and text already in the list is not added a
        ' second time. And evaluates both conditions.
        If cmbHotfolder.Text.Trim <> "" And Not cmbHotfolder.Items.Contains(cmbHotfolder.Text) Then
            cmbHotfolder.Items.Add(cmbHotfolder.Text)
        End If

        ' Khaki marks the combo as holding more than one hotfolder. The color is only set here and
        ' is not changed back in this handler.
        If cmbHotfolder.Items.Count > 1 Then
            cmbHotfolder.BackColor = Color.Khaki
        End If
    End Sub

    Private Sub chkEnabledHotfolder_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledHotfolder.CheckedChanged
        If chkEnabledHotfolder.Checked = True Then
            pageHotfolder.Text = "Hotfolder*"
        Else
            pageHotfolder.Text = "Hotfolder"
        End If
    End Sub

    Private Sub chkEnabledSortOrder_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledSortOrder.CheckedChanged
        If chkEnabledSortOrder.Checked = True Then
            pageSortOrder.Text = "File Sort Order*"
        Else
            pageSortOrder.Text = "File Sort Order"
        End If
    End Sub

    Private Sub chkEnabledValue_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledValue.CheckedChanged
        If chkEnabledValue.Checked = True Then
            pageWorkflowValue.Text = "Workflow Value*"
        Else
            pageWorkflowValue.Text = "Workflow Value"
        End If
    End Sub

    Private Sub picWorkflowValue_MouseDown(sender As Object, e As MouseEventArgs) Handles picWorkflowValue.MouseDown
        txtWorkflowValue.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub chkEnabledFilter_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledFilter.CheckedChanged
        If chkEnabledFilter.Checked = True Then
            pageFilter.Text = "Filter*"
        Else
            pageFilter.Text = "Filter"
        End If
    End Sub

    Private Sub picFilter_MouseDown(sender As Object, e As MouseEventArgs) Handles picFilter.MouseDown
        txtFilter.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub cmdREfilter_Click(sender As Object, e As EventArgs) Handles cmdREfilter.Click
        ' Uses the default instance of frmEditFilter: the current filter text is copied in, the
        ' editor is shown modally, and its result is read back after it closes.
        frmEditFilter.txtFilter.Text = txtFilter.Text
        frmEditFilter.ShowDialog()

        ' The filter text is replaced only when the editor was not cancelled; otherwise the
        ' previous text stays.
        If frmEditFilter.isCanceled = False Then
            txtFilter.Text = frmEditFilter.strData
        End If
    End Sub

    Private Sub chkEnableHotfolderOptions_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnabledHotfolderOptions.CheckedChanged
        If chkEnabledHotfolderOptions.Checked = True Then
            pageHotfolderOptions.Text = "Hotfolder Options*"
        Else
            pageHotfolderOptions.Text = "Hotfolder Options"
        End If
    End Sub

#End Region

#Region " FormsEvents "

    Private Sub mnuIntervalDate_Click(sender As Object, e As EventArgs) Handles mnuIntervalDate.Click
        ' The interval menu items write template or keyword text, and each change runs
        ' txtScanInterval_TextChanged, which updates lblInterval.
        txtScanInterval.Text = "dd-mm-yyyy"
    End Sub

    Private Sub mnuIntervalDateTime_Click(sender As Object, e As EventArgs) Handles mnuIntervalDateTime.Click
        txtScanInterval.Text = "dd-mm-yyyy hh:mm"
    End Sub

    Private Sub mnuIntervalFixed_Click(sender As Object, e As EventArgs) Handles mnuIntervalFixed.Click
        txtScanInterval.Text = "*FIXED*"
    End Sub

    Private Sub mnuIntervalInterval_Click(sender As Object, e As EventArgs) Handles mnuIntervalInterval.Click
        ' A plain number with no ":" or "-" makes lblInterval visible.
        txtScanInterval.Text = "20"
    End Sub

    Private Sub mnuIntervalOnShutdown_Click(sender As Object, e As EventArgs) Handles mnuIntervalOnShutdown.Click
        txtScanInterval.Text = "*ON-SHUTDOWN*"
    End Sub

    Private Sub mnuIntervalOnStartup_Click(sender As Object, e As EventArgs) Handles mnuIntervalOnStartup.Click
        txtScanInterval.Text = "*ON-STARTUP*"
    End Sub

    Private Sub cmFixedSelectAll_Click(sender As Object, e As EventArgs) Handles cmFixedSelectAll.Click
        Me.SetFixed(True)
    End Sub

    Private Sub cmFixedUnselectAll_Click(sender As Object, e As EventArgs) Handles cmFixedUnselectAll.Click
        Me.SetFixed(False)
    End Sub

    ''' <summary>
    ''' Sets all twelve five-minute boxes to the same state, which is what the Fixed SelectAll and
    ''' UnselectAll menu items rely on.
    ''' </summary>
    Private Sub SetFixed(bChecked As Boolean)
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

    Private Sub cmDaysSelectAll_Click(sender As Object, e As EventArgs) Handles cmDaysSelectAll.Click
        Me.SetDays(True)
    End Sub

    ''' <summary>
    ''' Sets all seven day boxes to the same state; it is used by both day menu items.
    ''' </summary>
    Private Sub SetDays(bChecked As Boolean)
        chkMonday.Checked = bChecked
        chkTuesday.Checked = bChecked
        chkWednesday.Checked = bChecked
        chkThursday.Checked = bChecked
        chkFriday.Checked = bChecked
        chkSaturday.Checked = bChecked
        chkSunday.Checked = bChecked
    End Sub

    Private Sub cmDaysUnselectAll_Click(sender As Object, e As EventArgs) Handles cmDaysUnselectAll.Click
        Me.SetDays(False)
    End Sub

    ''' <summary>
    ''' Sets all twenty-four hour boxes to the same state; it is used by both run-hours menu items.
    ''' </summary>
    Private Sub SetHours(bChecked As Boolean)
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

    Private Sub cmRunHoursSelectAll_Click(sender As Object, e As EventArgs) Handles cmRunHoursSelectAll.Click
        Me.SetHours(True)
    End Sub

    Private Sub cmRunHoursUnselectAll_Click(sender As Object, e As EventArgs) Handles cmRunHoursUnselectAll.Click
        Me.SetHours(False)
    End Sub

#End Region

#Region " Workflows "

    Private Sub optCurrent_CheckedChanged(sender As Object, e As EventArgs) Handles optCurrent.CheckedChanged
        ' This runs both when the option is checked and when it is unchecked, and each time it
        ' disables the workflow combo and its picture.
        cmbWorkflows.Enabled = False
        picWorkflow.Enabled = False
    End Sub

    Private Sub optOther_CheckedChanged(sender As Object, e As EventArgs) Handles optOther.CheckedChanged
        ' Also runs on both check and uncheck, and enables the combo and its picture each time,
        ' whichever way the option changed.
        cmbWorkflows.Enabled = True
        picWorkflow.Enabled = True
    End Sub

    Private Sub picWorkflow_MouseDown(sender As Object, e As MouseEventArgs) Handles picWorkflow.MouseDown
        cmbWorkflows.Focus()
        cmbWorkflows.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub frmCommandSetWorkflow_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Every time the dialog is shown, it opens on the Enabled page, whatever page was selected
        ' before.
        navMain.SelectedPage = pageEnabled
    End Sub

#End Region

End Class
