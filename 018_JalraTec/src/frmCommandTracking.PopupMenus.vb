' Partial form code that reacts to user input on the command tracking form. Two checkbox handlers
' enable or disable the add-group and delete-group pages and retitle them with localized text from
' _lang. A run of MouseDown handlers on picture boxes each move focus to a paired combo or text
' box and then open one of two context menus, ContextPopupMenu or cmsSingleLine, at the click
' point. A final handler rebuilds the AddFlow steps grid as 25 blank rows numbered in their first
' cell.
Partial Public Class frmCommandTracking
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Setting the page's Enabled flag from the checkbox greys out every child control on the
    ''' delete-group page in one step, and the page title then switches between two localized texts
    ''' chosen by the checkbox state.
    ''' </summary>
    Private Sub chkEnableDeleteGroup_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' disable all components in delete group flows group if the checkbox was unchecked
        pageDeleteGroup.Enabled = chkEnableDeleteGroup.Checked

        ' When checked, the page and a localized text are passed to SelectPage instead of setting
        ' Text directly. When unchecked, the page is only retitled and is not selected.
        If (chkEnableDeleteGroup.Checked) Then
            SelectPage(pageDeleteGroup, _lang.GetText(211754))
        Else
            pageDeleteGroup.Text = _lang.GetText(211784)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the delete-group toggle, but drives the add-group page and uses
    ''' its own pair of localized text ids.
    ''' </summary>
    Private Sub chkEnableAddGroup_CheckedChanged(sender As System.Object, e As System.EventArgs)
        ' disable all components in add group flows group if the checkbox was unchecked
        pageAddGroup.Enabled = chkEnableAddGroup.Checked

        If (chkEnableAddGroup.Checked) Then
            SelectPage(pageAddGroup, _lang.GetText(211812))
        Else
            pageAddGroup.Text = _lang.GetText(211836)
        End If

    End Sub

#Region "Popup Menus"

    ''' <summary>
    ''' Each combo-box handler in this region keeps one order: it focuses the paired combo first,
    ''' then sets SelectionLength to 0 so the combo holds a caret with nothing highlighted, and only
    ''' then opens the menu. e.Location is in the picture box's own coordinates, so passing sender
    ''' along with it places the menu at the click point.
    ''' </summary>
    Private Sub picDeleteFlowGroup_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picDeleteFlowGroup.MouseDown
        cmbDeleteFlowGroup.Focus()
        cmbDeleteFlowGroup.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Has the same body as the other combo handlers, but targets the add-flow group combo.
    ''' </summary>
    Private Sub picAddFlowGroup_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        cmbAddFlowGroup.Focus()
        cmbAddFlowGroup.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Has the same body, but targets the add-flow steps combo.
    ''' </summary>
    Private Sub picAddFlowSteps_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        cmbAddFlowSteps.Focus()
        cmbAddFlowSteps.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picDeleteFlowGroup2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picDeleteFlowGroup2.MouseDown
        cmbDeleteFlowGroup2.Focus()
        cmbDeleteFlowGroup2.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picDeleteFlowName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picDeleteFlowName.MouseDown
        cmbDeleteFlowName.Focus()
        cmbDeleteFlowName.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Has the same body, but targets the update-flow group combo.
    ''' </summary>
    Private Sub picUpdateFlowGroup_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        cmbUpdateFlowGroup.Focus()
        cmbUpdateFlowGroup.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateFlowName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateFlowName.MouseDown
        cmbUpdateFlowName.Focus()
        cmbUpdateFlowName.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateFlowStatus_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateFlowStatus.MouseDown
        cmbUpdateFlowStatus.Focus()
        cmbUpdateFlowStatus.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picUpdateJobGroup_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateJobGroup.MouseDown
        cmbUpdateJobGroup.Focus()
        cmbUpdateJobGroup.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    ''' <summary>
    ''' Has the same body, but targets the update-job flow name combo.
    ''' </summary>
    Private Sub picUpdateJobFlowName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        cmbUpdateJobFlowName.Focus()
        cmbUpdateJobFlowName.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picUpdateJobStepStatus_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateJobStepStatus.MouseDown
        cmbUpdateJobStepStatus.Focus()
        cmbUpdateJobStepStatus.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Unlike most handlers here, this one opens cmsSingleLine rather than ContextPopupMenu, so
    ''' this field gets the other menu's set of items.
    ''' </summary>
    Private Sub picUpdateStepGroup_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        cmbUpdateStepGroup.Focus()
        cmbUpdateStepGroup.SelectionLength = 0
        cmsSingleLine.Show(sender, e.Location)
    End Sub

    Private Sub picUpdateStepFlowName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateStepFlowName.MouseDown
        cmbUpdateStepFlowName.Focus()
        cmbUpdateStepFlowName.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Also opens cmsSingleLine instead of ContextPopupMenu for the step status combo.
    ''' </summary>
    Private Sub picUpdateStepStatus_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateStepStatus.MouseDown
        cmbUpdateStepStatus.Focus()
        cmbUpdateStepStatus.SelectionLength = 0
        cmsSingleLine.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Text-box handlers only move focus before showing the menu. They do not reset the selection,
    ''' so any text the user had highlighted stays highlighted while the menu is open.
    ''' </summary>
    Private Sub picAddFlowDescription_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picAddFlowDescription.MouseDown
        txtAddFlowDescription.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picAddFlowName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picAddFlowName.MouseDown
        txtAddFlowName.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    ''' <summary>
    ''' This is the only text-box handler here that opens cmsSingleLine. Every other text-box
    ''' handler uses ContextPopupMenu.
    ''' </summary>
    Private Sub picAddGroupDescription_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        txtAddGroupDescription.Focus()
        cmsSingleLine.Show(sender, e.Location)
    End Sub
    Private Sub picAddGroupName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        txtAddGroupName.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateFlowDescription_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateFlowDescription.MouseDown
        txtUpdateFlowDescription.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    ''' <summary>
    ''' Focuses the flow progress text box and then shows ContextPopupMenu at the click point, like
    ''' the other text-box handlers.
    ''' </summary>
    Private Sub picUpdateFlowProgress_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        txtUpdateFlowProgress.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateJobName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateJobName.MouseDown
        txtUpdateJobName.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateJobStepMessage_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateJobStepMessage.MouseDown
        txtUpdateJobStepMessage.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateStepDescription_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateStepDescription.MouseDown
        txtUpdateStepDescription.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateStepProgress_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateStepProgress.MouseDown
        txtUpdateStepProgress.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
    Private Sub picUpdateStepQueue_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picUpdateStepQueue.MouseDown
        txtUpdateStepQueue.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

#End Region


    ' This event handles the AddFlow grid clearing and initialization 
    ' /////////////////////////////////////////////////////////////////////////////////
    Private Sub cmdInitStepsAddFlow_Click(sender As System.Object, e As System.EventArgs)
        ' clear any values exist in the array grid
        gridTrackingGroupStepsAddFlow.Rows.Clear()

        ' set default grid entries to 25 blank rows, we can enter up to 25 steps in the initial AddFlow command
        For GridRowCount As Integer = 1 To 25
            ' A fresh row object is needed on each pass, because a DataGridViewRow instance can be
            ' added to a grid only once.
            Dim dgvRowInit As New DataGridViewRow()
            ' CreateCells builds one cell per column of the target grid, and it must run before
            ' Cells(0) is indexed. Without it the row has no cells and the assignment below fails.
            dgvRowInit.CreateCells(gridTrackingGroupStepsAddFlow)
            ' The first column gets the 1-based step number as text. For example, the third pass
            ' of the loop writes "3", so after the loop the rows read "1" through "25" in order.
            dgvRowInit.Cells(0).Value = GridRowCount.ToString
            ' Rows are appended after the earlier Rows.Clear, so running this handler twice still
            ' leaves exactly 25 rows and never 50.
            gridTrackingGroupStepsAddFlow.Rows.Add(dgvRowInit)
        Next GridRowCount
    End Sub

End Class
