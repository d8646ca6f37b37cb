''' <summary>
''' A dialog for choosing a workflow step and entering its status, progress, description and queue.
''' Picking a group fills the workflow-name list from the WEB database, and picking a name fills the
''' step list with that workflow's stored steps, or with 25 numbered placeholders. OK checks the
''' group, name and step, then packs the fields into the shared gData string and closes with an OK
''' result. Each picture box beside a field focuses that field and opens the shared context menu.
''' </summary>
Public Class frmCommandTrackingUpdateStep
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Checks run in order and stop at the first failure. Each check that passes clears its own
        ' error marker so an old message doesn't stay on screen.
        If cmbFlowGroup.Text = "" Then
            ErrorProvider1.SetError(cmbFlowGroup, "Error:  No Workflow Group Identifier Specified!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbFlowGroup, "")
        End If

        If cmbFlowName.Text = "" Then
            ErrorProvider1.SetError(cmbFlowName, "Error:  No Workflow Identifier Specified!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbFlowName, "")
        End If

        If listSteps.SelectedItem Is Nothing Then
            ErrorProvider1.SetError(listSteps, "Error:  No Step Selected From Listing Of Workflow Steps!")
            Exit Sub
        End If

        ErrorProvider1.SetError(listSteps, "")
        ' gData holds seven semicolon-separated fields in this fixed order: group, name, status,
        ' progress, step number, description and queue.
        gData = cmbFlowGroup.Text + ";"
        gData = gData + cmbFlowName.Text + ";"
        gData = gData + cmbStepStatus.Text + ";"
        gData = gData + txtStepProgress.Text + ";"
        ' The step number is one-based, so picking the third list entry writes "3".
        gData = gData + (listSteps.SelectedIndex + 1).ToString + ";"
        gData = gData + txtStepDescription.Text + ";"
        gData = gData + txtQueue.Text

        ' gData is written only on this path, so Cancel leaves whatever value it already held.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Used when a workflow has no stored steps and when cmdInitSteps is clicked.
    ''' </summary>
    Private Sub InitSteps()
        Dim intStepCount As Integer

        listSteps.Items.Clear()

        intStepCount = 1

        While intStepCount <= 25
            ' Each entry gets a two-digit prefix, for example 7 becomes "07 - 7".
            listSteps.Items.Add(CStr(intStepCount.ToString.PadLeft(2, "0"c)) + " - " + intStepCount.ToString)
            intStepCount = intStepCount + 1
        End While
    End Sub

    Private Sub cmbFlowGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFlowGroup.SelectedIndexChanged
        Dim drItem As DataRow

        ' Both lists are emptied because their items belong to the previous group. The steps are
        ' not refilled until a workflow name is chosen.
        cmbFlowName.Items.Clear()
        listSteps.Items.Clear()

        If OpenWEBDatabase(gDatabasePresets("WEB"), True, False) = True Then
            ' Single quotes are doubled so the typed group stays inside the quoted SQL literal.
            If gDatabase("WEB").Handle.HasData("Select * From command_flows Where command_flows.command_group = '" + cmbFlowGroup.Text.Replace("'", "''") + "';") Then
                ' The rows come from the first table of the query that HasData just ran.
                For Each drItem In gDatabase("WEB").Handle.RunQuery.Tables.Item(0).Rows
                    cmbFlowName.Items.Add(drItem.Item("command_flow_name") & "")
                Next
            End If

            ' The handle is closed only when the open succeeded, so a failed open leaves both
            ' lists empty.
            dbCloseHandle("WEB")
        End If
    End Sub

    Private Sub picFlowGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowGroup.MouseDown
        cmbFlowGroup.Focus()
        ' Setting SelectionLength to zero leaves no text highlighted when the menu opens over the
        ' field.
        cmbFlowGroup.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picFlowName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowName.MouseDown
        cmbFlowName.Focus()
        cmbFlowName.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picStepStatus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStepStatus.MouseDown
        cmbStepStatus.Focus()
        cmbStepStatus.SelectionLength = 0
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picStepProgress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStepProgress.MouseDown
        txtStepProgress.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub cmbFlowName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFlowName.SelectedIndexChanged
        Dim drItem As DataRow
        Dim strOption As String

        If OpenWEBDatabase(gDatabasePresets("WEB"), True, False) = True Then
            ' Steps are matched on both workflow name and group, because different groups may use
            ' the same name.
            If gDatabase("WEB").Handle.HasData("Select * From command_flow_steps Where command_flow_steps.command_flow_name = '" + cmbFlowName.Text.Replace("'", "''") + "' And command_flow_steps.command_group = '" + cmbFlowGroup.Text.Replace("'", "''") + "';") Then
                listSteps.Items.Clear()

                ' If the query reports data but returns no rows, the list still gets the
                ' placeholders.
                If gDatabase("WEB").Handle.RunQuery.Tables.Item(0).Rows.Count > 0 Then
                    For Each drItem In gDatabase("WEB").Handle.RunQuery.Tables.Item(0).Rows
                        ' The step name is padded like the placeholders, so step 3 becomes "03 - "
                        ' followed by its description.
                        strOption = CStr(drItem.Item("command_flow_step_name").ToString.PadLeft(2, "0"c) & " - " & drItem.Item("command_flow_step_description") & "")
                        listSteps.Items.Add(strOption)
                    Next
                Else
                    InitSteps()
                End If

                ' The current TrackingStep is preselected when it is nonzero and within the list,
                ' so a value of 4 selects index 3. This runs only when the query found data.
                If gSelectedWorkflow.TrackingStep <> 0 AndAlso gSelectedWorkflow.TrackingStep <= listSteps.Items.Count Then
                    listSteps.SelectedIndex = gSelectedWorkflow.TrackingStep - 1
                End If
            Else
                InitSteps()
            End If

            dbCloseHandle("WEB")
        End If
    End Sub

    Private Sub cmdInitSteps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInitSteps.Click
        InitSteps()
    End Sub

    Private Sub picStepDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStepDescription.MouseDown
        txtStepDescription.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picQueue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQueue.MouseDown
        txtQueue.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub
End Class
