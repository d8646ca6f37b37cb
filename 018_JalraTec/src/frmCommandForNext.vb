' Edits the settings of a For/Next loop command through a dialog that shares its data with the
' caller through global state. Load splits the incoming garrData array into the From, To and Step
' fields, the workflow-or-plugin choice, the workflow name, the commands-only flag, the plugin
' name, the plugin settings and the loop variable. OK validates the fields and joins them back
' into gData, in the same nine-field order with "]|[" separators. Plugin settings live in
' SetVarOptionsTHEN between Load, the plugin setup button and OK. They are kept with "}|{"
' separators so they can sit inside gData.
Imports System.Windows.Forms
Imports JalraTec.modCommonAll
Imports JalraTec.modManagerCommon


Public Class frmCommandForNext

    ''' <summary>
    ''' Load replaces this instance with the menu built by ContextPopupMenu, and all four picture
    ''' boxes open that menu.
    ''' </summary>
    Dim myPopup As New ContextMenuStrip

    Private Sub frmCommandForNext_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wf As clsWorkflow
        Dim plugin As clsPlugin
        With Me
            .cmbVarname.Items.Clear()
            .cmbVarname.Items.Add("<ForNextValue>")

            If Not gVariables Is Nothing Then
                For Each xVar In gVariables
                    Me.cmbVarname.Items.Add("<" & xVar.varName & ">")
                Next
            End If
            If Not gVariablesShared Is Nothing Then
                For Each xVar In gVariablesShared
                    Me.cmbVarname.Items.Add("<" & xVar.varName & ">")
                Next
            End If

            .cmbVarname.Text = "<ForNextValue>"

            'add workflows that are not shared
            For Each wf In gWorkflows
                'only names for workflows that are not separators and are NOT shared
                If Not wf.isShared And Not wf.Enabled = enumEnabled.eSeparator Then
                    ' Non-shared workflows are listed first and shared ones after them, so both
                    ' loops are needed to get that order. Separator entries are skipped in both
                    ' loops.
                    .cmbWorkflows.Items.Add(wf.Name)
                End If
            Next
            'now add Shared workflows
            For Each wf In gWorkflows
                'only names for workflows that are not separators and are shared
                If wf.isShared And Not wf.Enabled = enumEnabled.eSeparator Then
                    .cmbWorkflows.Items.Add(wf.Name)
                End If
            Next

            For Each plugin In gPlugins
                ' Internal plugins and plugins with an empty command never appear in the list.
                If plugin.isInternal = False And plugin.Command <> "" Then
                    .cmbPlugins.Items.Add(plugin.Command)
                End If
            Next

            'break apart garrData which contains all info
            'from begin
            .txtFrom.Text = garrData(0)
            'to
            .txtTo.Text = garrData(1)
            'step
            .txtStep.Text = garrData(2)

            'workflow or plugin
            Select Case garrData(3)
                ' Any other value, including an empty one, selects the plugin option. Checking an
                ' option raises its CheckedChanged handler, which enables the controls that match
                ' it.
                Case "WORKFLOW"
                    .optWorkflow.Checked = True
                Case Else
                    .optRunPlugin.Checked = True
            End Select

            'workflow name
            .cmbWorkflows.Text = garrData(4)
            If garrData(5) <> "" Then
                ' The flag is stored as "1" or "0" and converted to Boolean here. An empty field
                ' is skipped and leaves the checkbox as it was.
                .chkCommandsOnly.Checked = garrData(5)
            End If


            'plugin name
            .cmbPlugins.Text = garrData(6)

            'setvariable data
            SetVarOptionsTHEN = garrData(7)

            If garrData(8) <> "" Then
                ' A saved variable name that is no longer in the list is ignored, and the field
                ' keeps "<ForNextValue>".
                If cmbVarname.Items.Contains(garrData(8)) Then
                    .cmbVarname.Text = garrData(8)
                End If
            End If

            'setup menus
            myPopup = ContextPopupMenu()
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Each failed check marks its control and leaves the dialog open. A check that passes
        ' clears that control's earlier error.
        If txtFrom.Text = "" Then
            ErrorProvider1.SetError(Me.txtFrom, "From not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(Me.txtFrom, "")


        If txtTo.Text = "" Then
            ErrorProvider1.SetError(Me.txtTo, "To not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(Me.txtTo, "")

        If txtStep.Text = "" Then
            ErrorProvider1.SetError(Me.txtStep, "Step not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(Me.txtStep, "")

        'first check condition (must exist)
        If txtFrom.Text = "" Then
            ErrorProvider1.SetError(Me.txtFrom, "From not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(Me.txtFrom, "")

        'workflow name
        If optWorkflow.Checked And cmbWorkflows.Text = "" Then
            ErrorProvider1.SetError(Me.cmbWorkflows, "Workflow not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(Me.cmbWorkflows, "")

        'plugin name
        If optRunPlugin.Checked And cmbPlugins.Text = "" Then
            ErrorProvider1.SetError(Me.cmbPlugins, "Plugin not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(Me.cmbPlugins, "")

        'reform data to pass back to workflow administrator 
        'form for processing
        gData = txtFrom.Text & "]|["     'from
        gData = gData & txtTo.Text & "]|["       'to
        gData = gData & txtStep.Text & "]|["     'step
        'run workflow or plugin
        If optWorkflow.Checked Then
            gData = gData & "WORKFLOW" & "]|["
        Else
            gData = gData & "PLUGIN" & "]|["
        End If
        'workflow name
        gData = gData & cmbWorkflows.Text & "]|["
        'commandsOnly
        If chkCommandsOnly.Checked Then
            gData = gData & "1]|["
        Else
            gData = gData & "0]|["
        End If
        'plugin name
        gData = gData & cmbPlugins.Text & "]|["

        'setvariable data
        gData = gData & SetVarOptionsTHEN & "]|["

        'varName
        gData = gData & cmbVarname.Text
        ' Setting DialogResult closes the modal dialog, and the caller then reads gData.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'cancel
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picFrom_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFrom.MouseDown
        ' Focus moves to the related field before the shared menu opens at the click point.
        txtFrom.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picTo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTo.MouseDown
        txtTo.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picStep_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStep.MouseDown
        txtStep.Focus()
        myPopup.Show(sender, e.Location)
    End Sub


    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        cmbWorkflows.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub optWorkflow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWorkflow.CheckedChanged
        ' Only the workflow controls stay usable while this option is checked.
        PictureBox1.Enabled = True
        cmbWorkflows.Enabled = True
        chkCommandsOnly.Enabled = True
        cmbPlugins.Enabled = False
        cmdSetupPlugin.Enabled = False
    End Sub

    Private Sub optRunPlugin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRunPlugin.CheckedChanged
        PictureBox1.Enabled = False
        cmbWorkflows.Enabled = False
        chkCommandsOnly.Enabled = False
        cmbPlugins.Enabled = True
        cmdSetupPlugin.Enabled = True
    End Sub

    Private Sub cmdSetupPlugin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetupPlugin.Click
        Dim retCode As String 'holds return code from plugin

        'ensure that a plugin is selected
        If Me.cmbPlugins.Text = "" Then Exit Sub
        'call plugin setup; pass current values as properties
        retCode = SetupPlugin(Me.cmbPlugins.Text, Replace(SetVarOptionsTHEN, "}|{", "]|["))

        'if retCode comes back with values process it
        If retCode <> "" Then
            ' The settings are converted back to "}|{" so they do not split the outer gData
            ' fields. An empty return keeps the previous settings.
            SetVarOptionsTHEN = Replace(retCode, "]|[", "}|{")
        End If
    End Sub

    Private Sub cmbPlugins_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlugins.SelectedIndexChanged
        ' Settings belong to one plugin, so choosing a different plugin discards them.
        SetVarOptionsTHEN = ""
    End Sub

End Class
