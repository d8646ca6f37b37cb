''' <summary>
''' A dialog that edits what happens when a command fails, plus a follow-up action. On load it fills
''' the workflow and plugin lists from global collections. It then restores the saved choices from
''' garrData: index 0 is the action, 1 the workflow name, 2 the commands-only flag, 3 the plugin, 4
''' the raw plugin options and 5 the post action. OK checks that a workflow or plugin action has its
''' target, then writes the same six fields back into the global gData, joined by "]|[". The radio
''' handlers enable only the controls that the chosen action uses.
''' </summary>
Public Class frmCommandErrorAction

    ''' <summary>
    ''' Replaced on load by the menu from ContextPopupMenu. It is shown when PictureBox1 gets a
    ''' mouse-down.
    ''' </summary>
    Private myPopup As New ContextMenuStrip

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' ** Workflows
        Dim gWork As clsWorkflow
        ' Two passes put every non-shared workflow ahead of every shared one in the list.
        ' Separator entries are left out of both passes.
        For Each gWork In modCommonAll.gWorkflows
            If gWork.isShared = False AndAlso gWork.Enabled <> enumEnabled.eSeparator Then
                cmbWorkflows.Items.Add(gWork.Name)
            End If
        Next
        For Each gWork In modCommonAll.gWorkflows
            If gWork.isShared AndAlso gWork.Enabled <> enumEnabled.eSeparator Then
                cmbWorkflows.Items.Add(gWork.Name)
            End If
        Next

        'ERROR Action Plugins
        Dim gPlug As clsPlugin
        For Each gPlug In gPlugins

            ' Only plugins that are not internal and have a non-empty command are listed, by their
            ' command text.
            If gPlug.isInternal = False And gPlug.Command <> "" Then
                cmbPlugins.Items.Add(gPlug.Command)
            End If

        Next

        'Analyze garrData
        If garrData(0) = "STOP" Then
            ' Checking a radio raises its CheckedChanged handler, which sets which controls are
            ' enabled. Any code not matched here, including "ABORT", selects optAbort.
            optStopDaemon.Checked = True
        ElseIf garrData(0) = "PLUGIN" Then
            optRunPlugin.Checked = True
        ElseIf garrData(0) = "WORKFLOW" Then
            optWorkflow.Checked = True
        ElseIf garrData(0) = "ABORTTREE" Then
            optAbortTree.Checked = True
        ElseIf garrData(0) = "CONTINUE" Then
            optContinue.Checked = True
        ElseIf garrData(0) = "STOPWORKFLOW" Then
            optStopWorkflow.Checked = True
        ElseIf garrData(0) = "STOPALL" Then
            optDisableTree.Checked = True
        Else
            optAbort.Checked = True
        End If
        cmbWorkflows.Text = garrData(1)
        ' Only "1" checks the box. Any other value leaves it as it is.
        If garrData(2) = "1" Then chkCommandsOnly.Checked = True
        cmbPlugins.Text = garrData(3)
        ' Options are restored after cmbPlugins.Text is set. If that assignment raises
        ' SelectedIndexChanged, the clear it triggers cannot wipe the restored options.
        SetVarOptionsTHEN = garrData(4) ' vOptions are shared across all action commands and is parsed only upon execute. garrData contains the raw array
        ' "ABORT" and any unknown value fall to optPostAbortWorkflow. This matches the "ABORT"
        ' code that OK writes for that option.
        If garrData(5) = "ABORTALL" Then
            optPostAbortTree.Checked = True
        ElseIf garrData(5) = "RESUME" Then
            optPostResume.Checked = True
        ElseIf garrData(5) = "DISABLE" Then
            optPostDisable.Checked = True
        ElseIf garrData(5) = "DISABLEALL" Then
            optPostDisableAll.Checked = True
        Else
            optPostAbortWorkflow.Checked = True
        End If

        'Set up popup menu
        myPopup = ContextPopupMenu()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click

        ' gData is not touched, so a caller reading it after Cancel still sees its earlier value.
        DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub


    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click

        ' A failed check marks the combo and exits, so DialogResult stays unset and the dialog
        ' stays open. Passing the check clears any earlier mark.
        If optWorkflow.Checked = True And cmbWorkflows.Text = "" Then
            ErrorProvider1.SetError(cmbWorkflows, "Workflow not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbWorkflows, "")
        End If

        If optRunPlugin.Checked = True And cmbPlugins.Text = "" Then
            ErrorProvider1.SetError(cmbPlugins, "Plugin not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbPlugins, "")
        End If

        ' These codes mirror the ones read on load. optStopWorkflow is the final Else, so it
        ' yields "STOPWORKFLOW".
        gData = ""
        If optWorkflow.Checked Then
            gData = "WORKFLOW"
        ElseIf optRunPlugin.Checked Then
            gData = "PLUGIN"
        ElseIf optAbort.Checked Then
            gData = "ABORT"
        ElseIf optAbortTree.Checked Then
            gData = "ABORTTREE"
        ElseIf optContinue.Checked Then
            gData = "CONTINUE"
        ElseIf optStopDaemon.Checked Then
            gData = "STOP"
        ElseIf optDisableTree.Checked Then
            gData = "STOPALL"
        Else
            gData = "STOPWORKFLOW"
        End If

        ' The workflow and plugin texts are written whichever action is chosen. For example,
        ' workflow "Backup", commands-only unchecked, no plugin, no options and
        ' optPostAbortWorkflow give "WORKFLOW]|[Backup]|[0]|[]|[]|[ABORT".
        gData = gData & "]|[" & cmbWorkflows.Text
        If chkCommandsOnly.Checked = True Then
            gData = gData & "]|[1"
        Else
            gData = gData & "]|[0"
        End If
        gData = gData & "]|[" & cmbPlugins.Text ' Plugin Name

        ' The options are stored with "}|{" separators, so they stay a single field and do not
        ' split the "]|[" record.
        gData = gData & "]|[" & SetVarOptionsTHEN ' This is the raw array of vOptions

        If optPostAbortWorkflow.Checked = True Then
            gData = gData & "]|[ABORT"
        ElseIf optPostAbortTree.Checked = True Then
            gData = gData & "]|[ABORTALL"
        ElseIf optPostDisable.Checked = True Then
            gData = gData & "]|[DISABLE"
        ElseIf optPostDisableAll.Checked = True Then
            gData = gData & "]|[DISABLEALL"
        Else
            gData = gData & "]|[RESUME"
        End If

        DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    ''' <summary>
    ''' The picture box, workflow combo, commands-only box and post-action group are enabled only by
    ''' this handler and the plugin handler.
    ''' </summary>
    Private Sub optWorkflow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optWorkflow.CheckedChanged
        PictureBox1.Enabled = True
        cmbWorkflows.Enabled = True
        chkCommandsOnly.Enabled = True
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
        navPost.Enabled = True
    End Sub

    ''' <summary>
    ''' Enables the plugin combo and its setup button, keeps the post-action group enabled, and
    ''' disables the workflow controls.
    ''' </summary>
    Private Sub optRunPlugin_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optRunPlugin.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = True
        cmdSetupPlugin.Enabled = True
        navPost.Enabled = True
    End Sub

    ''' <summary>
    ''' This handler and the other non-target actions disable every target control, including the
    ''' post-action group.
    ''' </summary>
    Private Sub optAbort_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optAbort.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
        navPost.Enabled = False
    End Sub

    Private Sub optAbortTree_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optAbortTree.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
        navPost.Enabled = False
    End Sub

    Private Sub optContinue_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optContinue.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
        navPost.Enabled = False
    End Sub

    Private Sub optStopWorkflow_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optStopWorkflow.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
        navPost.Enabled = False
    End Sub

    Private Sub optStopDaemon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optStopDaemon.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
        navPost.Enabled = False
    End Sub

    Private Sub cmdSetupPlugin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSetupPlugin.Click
        ' Without a plugin name there is nothing to configure.
        If cmbPlugins.Text = "" Then Exit Sub
        Dim gData As String
        ' The local gData hides the global one, so configuring a plugin does not alter the
        ' dialog's result. SetupPlugin gets the options with "]|[" separators, and an empty return
        ' leaves the stored options unchanged.
        gData = SetupPlugin(cmbPlugins.Text, Replace(SetVarOptionsTHEN, "}|{", "]|["))
        If gData = "" Then Exit Sub
        ' Converts the options back to "}|{" so they can sit inside the saved record as one field.
        SetVarOptionsTHEN = Replace(gData, "]|[", "}|{")
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        ' Focuses the workflow combo with nothing selected, then opens the popup at the click
        ' point in the picture box's coordinates.
        cmbWorkflows.Focus()
        cmbWorkflows.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub optDisableTree_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDisableTree.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
        navPost.Enabled = False
    End Sub

    Private Sub cmbPlugins_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPlugins.SelectedIndexChanged
        ' Options belong to the plugin they were set up for, so choosing another plugin discards
        ' them.
        SetVarOptionsTHEN = ""
    End Sub
End Class
