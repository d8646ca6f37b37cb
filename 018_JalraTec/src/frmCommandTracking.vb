' Collects the settings for a set of tracking commands from a tabbed dialog and packs them into
' one delimited string: add or delete a group, add, delete or update a flow, update a step and
' update a job. The OK handler first checks only the sections whose enable checkbox is ticked. It
' stops at the first empty required field, switches navMain to that section's page, marks the
' control through ErrorProvider1 and leaves the dialog open. Once every enabled section passes, it
' rebuilds gData from all sections in a fixed order and sets DialogResult to OK. The
' CheckedChanged handlers enable or disable a section's panel and relabel its page to match its
' checkbox.
Imports System.Windows.Forms
Imports JalraTec.modManagerCommon

Partial Public Class frmCommandTracking
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Validation runs section by section in the same order the pages are packed into gData. Each
    ''' Exit Sub returns before DialogResult is set, so the dialog stays open with the offending
    ''' page selected.
    ''' </summary>
    Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click
        '------------------------------------ADDGROUP----------------------------------
        If chkEnableAddGroup.Checked = True Then
            If Me.txtAddGroupName.Text = "" Then
                Me.navMain.SelectedPage = Me.pageAddGroup
                Me.ErrorProvider1.SetError(Me.txtAddGroupName, "Insert the Group Name")
                ' Leaving here keeps the marks on controls checked earlier in this pass cleared,
                ' but controls later in the order keep whatever error they showed on a previous
                ' attempt until validation reaches them again.
                Exit Sub
            Else
                ' An empty message removes the error icon, so a corrected field loses its mark on
                ' the next press of OK.
                Me.ErrorProvider1.SetError(Me.txtAddGroupName, "")
            End If
        End If

        If chkEnableDeleteGroup.Checked = True Then
            If Me.cmbDeleteFlowGroup.Text = "" Then
                Me.navMain.SelectedPage = Me.pageDeleteGroup
                Me.ErrorProvider1.SetError(Me.cmbDeleteFlowGroup, "Select the Group Name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbDeleteFlowGroup, "")
            End If
        End If

        '------------------------------------ADDFLOW----------------------------------
        If chkEnableAddFlow.Checked = True Then
            If Me.cmbAddFlowGroup.Text = "" Then
                Me.navMain.SelectedPage = Me.pageAddFlow
                Me.ErrorProvider1.SetError(Me.cmbAddFlowGroup, "Select the Group Name")
                Exit Sub
            Else
                ErrorProvider1.SetError(Me.cmbAddFlowGroup, "")
            End If

            If Me.txtAddFlowName.Text = "" Then
                Me.navMain.SelectedPage = Me.pageAddFlow
                Me.ErrorProvider1.SetError(Me.txtAddFlowName, "Select an AddFlow name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.txtAddFlowName, "")
            End If
        End If

        ' For this section only the group combo is required; the flow name is packed below but is
        ' not checked here.
        If chkEnableDeleteFlow.Checked = True Then
            If Me.cmbDeleteFlowGroup2.Text = "" Then
                Me.navMain.SelectedPage = Me.pageDeleteFlow
                Me.ErrorProvider1.SetError(Me.cmbDeleteFlowGroup2, "Select the Group Name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbDeleteFlowGroup2, "")
            End If
        End If

        If chkEnableUpdateFlow.Checked = True Then
            If Me.cmbUpdateFlowGroup.Text = "" Then
                '------For update Flow
                Me.navMain.SelectedPage = Me.pageUpdateFlow
                Me.ErrorProvider1.SetError(Me.cmbUpdateFlowGroup, "Select the Group Name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbUpdateFlowGroup, "")
            End If

            ' Update Flow needs all three of group, flow name and status before the dialog can
            ' close.
            If Me.cmbUpdateFlowName.Text = "" Then
                '------For update Flow
                Me.navMain.SelectedPage = Me.pageUpdateFlow
                Me.ErrorProvider1.SetError(Me.cmbUpdateFlowName, "Select the Group Name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbUpdateFlowName, "")
            End If

            If cmbUpdateFlowStatus.Text = "" Then
                Me.navMain.SelectedPage = Me.pageUpdateFlow
                ErrorProvider1.SetError(Me.cmbUpdateFlowStatus, "Select the Flow status")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbUpdateFlowStatus, "")
            End If
        End If

        If chkEnableUpdateStep.Checked = True Then
            If cmbUpdateStepGroup.Text = "" Then
                Me.navMain.SelectedPage = Me.pageUpdateStep
                ErrorProvider1.SetError(Me.cmbUpdateStepGroup, "Select the Group Name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbUpdateStepGroup, "")
            End If

            If Me.cmbUpdateStepFlowName.Text = "" Then
                Me.navMain.SelectedPage = Me.pageUpdateStep
                Me.ErrorProvider1.SetError(Me.cmbUpdateStepFlowName, "Select the Flow name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbUpdateStepFlowName, "")
            End If

            If cmbUpdateStepStatus.Text = "" Then
                Me.navMain.SelectedPage = Me.pageUpdateStep
                Me.ErrorProvider1.SetError(Me.cmbUpdateStepStatus, "Select the step status")
                Exit Sub
            Else
                ErrorProvider1.SetError(Me.cmbUpdateStepStatus, "")
            End If
        End If

        If chkEnableUpdateJob.Checked = True Then
            If Me.cmbUpdateJobGroup.Text = "" Then
                Me.navMain.SelectedPage = Me.pageUpdateJob
                Me.ErrorProvider1.SetError(Me.cmbUpdateJobGroup, "Select the Group Name")
                Exit Sub
            Else
                ErrorProvider1.SetError(Me.cmbUpdateJobGroup, "")
            End If

            If Me.cmbUpdateJobFlowName.Text = "" Then
                Me.navMain.SelectedPage = Me.pageUpdateJob
                Me.ErrorProvider1.SetError(Me.cmbUpdateJobFlowName, "Select the Flow Name")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbUpdateJobFlowName, "")
            End If

            If cmbUpdateJobStepStatus.Text = "" Then
                Me.navMain.SelectedPage = Me.pageUpdateJob
                Me.ErrorProvider1.SetError(Me.cmbUpdateJobStepStatus, "Select the step status")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.cmbUpdateJobStepStatus, "")
            End If
        End If

        ' From here gData is overwritten, not appended to, so each accepted press of OK produces a
        ' fresh string. Every section's flag and fields are written whether or not it is enabled,
        ' so a reader of gData can rely on positions rather than on which sections are present.
        If chkEnableAddGroup.Checked = True Then
            gData = "1|"
        Else
            gData = "0|"
        End If
        ' Group name and description are closed with "-" rather than "|", so they run straight
        ' into the next flag. For example, name "Sales" and description "Main" with Delete Group
        ' off give "1|Sales-Main-0|".
        gData = gData & Me.txtAddGroupName.Text & "-"
        gData = gData & Me.txtAddGroupDescription.Text & "-"
        If chkEnableDeleteGroup.Checked = True Then
            gData = gData & "1|"
        Else
            gData = gData & "0|"
        End If
        gData = gData & Me.cmbDeleteFlowGroup.Text & "|"
        If chkEnableAddFlow.Checked = True Then
            gData = gData & "1|"
        Else
            gData = gData & "0|"
        End If
        gData = gData & Me.cmbAddFlowGroup.Text & "|"
        gData = gData & Me.txtAddFlowName.Text & "|"
        gData = gData & Me.txtAddFlowDescription.Text & "|"
        gData = gData & Me.cmbAddFlowSteps.Text & "|"
        ' This flag follows the Add Flow fields in the string, even though it is set independently
        ' of the Add Flow checkbox.
        If Me.chkDeleteProcessedJobs.Checked = True Then
            gData = gData & "1|"
        Else
            gData = gData & "0|"
        End If

        'GroupStep
        For Each gridrow As DataGridViewRow In gridTrackingGroupStepsAddFlow.Rows
            ' Rows are read top-down, and the first row with an empty second cell ends the list. A
            ' blank cell, including the grid's empty new row, compares equal to "" here, so later
            ' rows are never read.
            If gridrow.Cells(1).Value <> "" Then
                If gridrow.Index < gridTrackingGroupStepsAddFlow.Rows.Count Then
                    ' Each step becomes "first cell;second cell-". For example, rows (1, "Load")
                    ' and (2, "Check") add "1;Load-2;Check-", and the "|" after the loop closes
                    ' the list. With no steps the field is simply empty.
                    gData = gData & Convert.ToString(gridrow.Cells(0).Value) & ";" & gridrow.Cells(1).Value.ToString() & "-"
                End If
            Else
                Exit For
            End If
        Next
        gData = gData & "|"

        If chkEnableDeleteFlow.Checked = True Then
            gData = gData & "1|"
        Else
            gData = gData & "0|"
        End If
        gData = gData & Me.cmbDeleteFlowGroup2.Text & "|"
        gData = gData & Me.cmbDeleteFlowName.Text & "|"

        If chkEnableUpdateFlow.Checked = True Then
            gData = gData & "1|"
        Else
            gData = gData & "0|"
        End If
        gData = gData & Me.cmbUpdateFlowGroup.Text & "|"
        gData = gData & Me.cmbUpdateFlowName.Text & "|"
        gData = gData & Me.cmbUpdateFlowStatus.Text & "|"
        gData = gData & Me.txtUpdateFlowProgress.Text & "|"
        ' Progress and description text are copied as typed; no check or conversion is applied to
        ' them.
        gData = gData & Me.txtUpdateFlowDescription.Text & "|"

        If chkEnableUpdateStep.Checked = True Then
            gData = gData & "1|"
        Else
            gData = gData & "0|"
        End If
        gData = gData & Me.cmbUpdateStepGroup.Text & "|"
        gData = gData & Me.cmbUpdateStepFlowName.Text & "|"
        gData = gData & Me.cmbUpdateStepStatus.Text & "|"
        gData = gData & Me.txtUpdateStepProgress.Text & "|"
        ' SelectedIndex is zero-based with -1 for no selection, so the packed number is 1-based
        ' and 0 means no step was chosen. For example, selecting the third step writes "3".
        gData = gData & (Me.listUpdateStepSteps.SelectedIndex + 1).ToString() & "|"
        gData = gData & Me.txtUpdateStepDescription.Text & "|"
        ' The calendar's Text is written as is, with no date formatting applied here.
        gData = gData & Me.MonthCalendarTrackingStepA.Text & "|"

        If chkEnableUpdateJob.Checked = True Then
            gData = gData & "1|"
        Else
            gData = gData & "0|"
        End If
        gData = gData & Me.cmbUpdateJobGroup.Text & "|"
        gData = gData & Me.cmbUpdateJobFlowName.Text & "|"
        ' This uses the same 1-based step numbering as the Update Step section, with 0 for no
        ' selection.
        gData = gData & (Me.listUpdateJobSteps.SelectedIndex + 1).ToString() & "|"
        gData = gData & Me.cmbUpdateJobStepStatus.Text & "|"
        gData = gData & Me.txtUpdateJobStepMessage.Text & "|"
        ' The final field has no trailing "|", so the string ends with the cause text.
        gData = gData & Me.txtCause.Text
        ' Setting DialogResult on a form shown modally closes it, so this runs only after every
        ' enabled section has passed validation.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' gData is left unchanged on cancel, so it still holds whatever it held before the dialog
        ' was opened.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub chkEnableUpdateStep_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableUpdateStep.CheckedChanged
        ' Disabling the panel blocks edits to a section that will not be validated, although its
        ' current values are still packed into gData when OK is pressed.
        Me.navUpdateStep.Enabled = Me.chkEnableUpdateStep.Checked
        If Me.chkEnableUpdateStep.Checked = True Then
            ' The page caption changes with the checkbox, giving a visible cue on the tab itself
            ' for whether the section is active.
            Me.pageUpdateStep.Text = "Update Step"
        Else
            Me.pageUpdateStep.Text = "Update Step flow group"
        End If
    End Sub

    Private Sub chkEnableUpdateJob_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableUpdateJob.CheckedChanged
        Me.navUpdateJob.Enabled = Me.chkEnableUpdateJob.Checked
        If Me.chkEnableUpdateJob.Checked = True Then
            Me.pageUpdateJob.Text = "Update Step Job"
        Else
            Me.pageUpdateJob.Text = "Update Step Job Name"
        End If
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the other section handlers: it ties the Update Flow panel
    ''' and page caption to its checkbox state.
    ''' </summary>
    Private Sub chkEnableUpdateFlow_CheckedChanged(sender As Object, e As EventArgs)
        Me.navUpdateFlow.Enabled = Me.chkEnableUpdateFlow.Checked
        If Me.chkEnableUpdateFlow.Checked = True Then
            Me.pageUpdateFlow.Text = "Update Flow"
        Else
            Me.pageUpdateFlow.Text = "Update Flow flow group"
        End If
    End Sub

    ''' <summary>
    ''' Enabling Delete Flow makes its group combo required in cmdOk_Click.
    ''' </summary>
    Private Sub chkEnableDeleteFlow_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableDeleteFlow.CheckedChanged
        Me.navDeleteFlow.Enabled = Me.chkEnableDeleteFlow.Checked
        If Me.chkEnableDeleteFlow.Checked = True Then
            Me.pageDeleteFlow.Text = "Delete Flow"
        Else
            Me.pageDeleteFlow.Text = "Delete Flow flow group"
        End If
    End Sub

    ''' <summary>
    ''' Enabling Add Flow makes both the group and the flow name required when OK is pressed.
    ''' </summary>
    Private Sub chkEnableAddFlow_CheckedChanged(sender As Object, e As EventArgs) Handles chkEnableAddFlow.CheckedChanged
        Me.navAddFlow.Enabled = Me.chkEnableAddFlow.Checked
        If Me.chkEnableAddFlow.Checked = True Then
            Me.pageAddFlow.Text = "Add Flow"
        Else
            Me.pageAddFlow.Text = "Add Flow flow group"
        End If
    End Sub

End Class
