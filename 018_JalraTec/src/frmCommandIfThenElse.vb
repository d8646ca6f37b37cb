''' <summary>
''' A dialog that edits one if-then-else command. It compares a value, an operator and an optional
''' second value, then picks an action for the Then branch and for the Else branch. Load fills the
''' combo boxes with workflow names and plugin commands, then copies the sixteen fields of garrData
''' into the controls. On OK, the same fields are checked and joined back into gData with "]|["
''' between them. The option-button handlers and SetForm enable or hide only the controls that the
''' chosen action or operator uses. Each branch keeps its plugin options in a form variable, with
''' "}|{" as the separator so they cannot clash with the outer "]|[" separator.
''' </summary>
Public Class frmCommandIfThenElse

    ''' <summary>
    ''' One context menu shared by all four picture-box handlers; Load replaces it with the menu
    ''' built by ContextPopupMenu.
    ''' </summary>
    Dim myPopup As New ContextMenuStrip

    Private Sub frmCommandIfThenElse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' first we need all workflows
        Dim workflow As clsWorkflow
        ' Non-shared workflows are added in this first pass and shared ones in the second pass, so
        ' shared names end up after the others in both lists. Separator entries are never offered,
        ' and the Then and Else combos always get identical lists.
        For Each workflow In gWorkflows
            If Not workflow.isShared Then
                If Not workflow.Enabled = enumEnabled.eSeparator Then  ' disabled all separators
                    cmbThenWorkflows.Items.Add(workflow.Name)
                    cmbElseWorkflow.Items.Add(workflow.Name)
                End If
            End If
        Next
        ' now all shared workflows
        For Each workflow In gWorkflows
            If workflow.isShared Then
                If Not workflow.Enabled = enumEnabled.eSeparator Then  ' disabled all separators
                    cmbThenWorkflows.Items.Add(workflow.Name)
                    cmbElseWorkflow.Items.Add(workflow.Name)
                End If
            End If
        Next
        ' than we need the plugins
        Dim Plugin As clsPlugin
        For Each Plugin In gPlugins
            ' Only plugins that are not internal and have a non-empty Command can be chosen as a
            ' branch action.
            If Not Plugin.isInternal And Plugin.Command <> "" Then
                cmbThenPlugins.Items.Add(Plugin.Command)
                cmbElsePlugins.Items.Add(Plugin.Command)
            End If
        Next
        ' and now if we got data, we can read it...
        txtData1.Text = garrData(0)
        cmbOperator.Text = garrData(1)

        txtData2.Text = garrData(2)

        ' Any other value, including an empty one, selects Abort. Checking the option also runs
        ' its CheckedChanged handler, which sets which branch controls are enabled.
        Select Case garrData(3)
            Case "WORKFLOW" : optThenWorkflow.Checked = True
            Case "PLUGIN" : optThenRunPlugin.Checked = True
            Case "CONTINUE" : optThenContinue.Checked = True ' continue
            Case Else : optThenAbort.Checked = True ' abort
        End Select
        cmbThenWorkflows.Text = garrData(4)
        ' Empty flags leave the checkbox at its default; otherwise CBool turns the stored "1" or
        ' "0" into True or False.
        If garrData(5) <> "" Then chkThenCommandsOnly.Checked = CBool(garrData(5))
        cmbThenPlugins.Text = garrData(6)
        ' Assigned after the plugin text on purpose: if setting the text raises
        ' SelectedIndexChanged, that handler clears the options, so setting them last keeps the
        ' loaded ones. They stay stored with the "}|{" separators.
        SetVarOptionsTHEN = garrData(7)

        If garrData(8) <> "" Then chkThenExit.Checked = CBool(garrData(8))

        Select Case garrData(9)
            Case "WORKFLOW" : optElseWorkflow.Checked = True
            Case "PLUGIN" : optElseRunPlugin.Checked = True
            Case "CONTINUE" : optElseContinue.Checked = True ' continue
            Case Else : optElseAbort.Checked = True ' abort
        End Select
        cmbElseWorkflow.Text = garrData(10)
        If garrData(11) <> "" Then chkElseCommandsOnly.Checked = CBool(garrData(11))
        cmbElsePlugins.Text = garrData(12)
        SetVarOptionsELSE = garrData(13)

        If garrData(14) <> "" Then chkElseExit.Checked = CBool(garrData(14))

        If garrData(15) <> "" Then chkCase.Checked = CBool(garrData(15))

        ' Called directly so the visible fields match the loaded operator before the user changes
        ' anything.
        SetForm()
        myPopup = ContextPopupMenu()
    End Sub

    ''' <summary>
    ''' The checks run in order and stop at the first failure. That check's branch page is brought
    ''' to the front, its error icon is set, and DialogResult stays unset so the dialog remains
    ''' open. Each check that passes clears its own error icon.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' needed for workflow data
        If txtData1.Text = "" Then
            ErrorProvider1.SetError(txtData1, "Value not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtData1, "")
        End If
        If optThenWorkflow.Checked And cmbThenWorkflows.Text = "" Then
            navMain.SelectedPage = pageThen
            ErrorProvider1.SetError(cmbThenWorkflows, "Workflow not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbThenWorkflows, "")
        End If
        If optThenRunPlugin.Checked And cmbThenPlugins.Text = "" Then
            navMain.SelectedPage = pageThen
            ErrorProvider1.SetError(cmbThenPlugins, "Plugin not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbThenPlugins, "")
        End If
        If optElseWorkflow.Checked And cmbElseWorkflow.Text = "" Then
            navMain.SelectedPage = pageElse
            ErrorProvider1.SetError(cmbElseWorkflow, "Workflow not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbElseWorkflow, "")
        End If
        If optElseRunPlugin.Checked And cmbElsePlugins.Text = "" Then
            navMain.SelectedPage = pageElse
            ErrorProvider1.SetError(cmbElsePlugins, "Plugin not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbElsePlugins, "")
        End If

        ' ok and now we put all information together...
        gData = txtData1.Text & "]|["

        ' Fields are appended in the order Load reads them. Example: value "abc", ContainsString,
        ' "b", Then Continue, Else Abort, case checked gives
        ' "abc]|[ContainsString]|[b]|[CONTINUE]|[]|[0]|[]|[]|[0]|[ABORT]|[]|[0]|[]|[]|[0]|[1",
        ' which is 16 fields.
        gData &= cmbOperator.Text & "]|["

        gData &= txtData2.Text & "]|["

        ' The first checked option writes its keyword and jumps past the default; if none of these
        ' three is checked, the branch is written as CONTINUE. The workflow and plugin texts are
        ' written whatever action was chosen.
        If optThenWorkflow.Checked Then gData &= "WORKFLOW]|[" : GoTo doIt1
        If optThenRunPlugin.Checked Then gData &= "PLUGIN]|[" : GoTo doIt1
        If optThenAbort.Checked Then gData &= "ABORT]|[" : GoTo doIt1
        gData &= "CONTINUE]|["
        ' workflow
doIt1:  gData &= cmbThenWorkflows.Text & "]|["
        ' commands only
        If chkThenCommandsOnly.Checked Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If
        ' plugin
        gData &= cmbThenPlugins.Text & "]|["
        ' plugin variables
        gData &= SetVarOptionsTHEN & "]|["
        ' exit flag
        If chkThenExit.Checked Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If
        ' else part
        If optElseWorkflow.Checked Then gData &= "WORKFLOW]|[" : GoTo doIt2
        If optElseRunPlugin.Checked Then gData &= "PLUGIN]|[" : GoTo doIt2
        If optElseAbort.Checked Then gData &= "ABORT]|[" : GoTo doIt2
        gData &= "CONTINUE]|["
        ' workflow
doIt2:  gData &= cmbElseWorkflow.Text & "]|["
        ' commands only
        If chkElseCommandsOnly.Checked Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If
        ' plugin
        gData &= cmbElsePlugins.Text & "]|["
        ' plugin variables
        gData &= SetVarOptionsELSE & "]|["
        ' exit flag
        If chkElseExit.Checked Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If
        'case sensitive flag
        If chkCase.Checked Then
            ' The last field has no trailing separator, which keeps the field count at 16.
            gData &= "1"
        Else
            gData &= "0"
        End If

        ' Setting DialogResult closes the modal dialog; the caller reads the result from gData.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Every field is shown again first, then hidden by operator, so switching from a one-value
    ''' operator to another operator brings the fields back.
    ''' </summary>
    Private Sub SetForm()
        ' Don't show the second data box for those which have no value
        txtData2.Visible = True
        picData2.Visible = True
        chkCase.Visible = True
        Select Case cmbOperator.Text
            ' These operators test a single value, so the second value and the case option are
            ' hidden and unchecked. GoTo closeIt simply leaves the method.
            Case "FileExists", "DirectoryExists", "ProcesRunning", "IsEven", "IsOdd", "WindowExists", "ServiceRunning" : txtData2.Visible = False : picData2.Visible = False : chkCase.Checked = False : chkCase.Visible = False : GoTo closeIt
            Case "ContainsString", "FileContainsString" : chkCase.Visible = True
            ' The argument template is inserted only when the value is empty, so a value the user
            ' already typed is never overwritten.
            Case "SubString" : If txtData1.Text = "" Then txtData1.Text = "string,start,length"
            Case "Left", "Right" : If txtData1.Text = "" Then txtData1.Text = "string,length"
            Case "RegExpTest" : If txtData1.Text = "" Then txtData1.Text = "string,expression,g"
                ' This line still belongs to the RegExpTest case: the second value is hidden, and
                ' the case flag is forced on and hidden, so "1" is always saved for this operator.
                txtData2.Visible = False : picData2.Visible = False : chkCase.Checked = True : chkCase.Visible = False
        End Select
closeIt:
    End Sub
    Private Sub cmbOperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOperator.SelectedIndexChanged
        SetForm()
    End Sub

    ''' <summary>
    ''' Workflow action: the workflow picker, commands-only and exit are usable, and the plugin
    ''' controls are locked.
    ''' </summary>
    Private Sub optThenWorkflow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optThenWorkflow.CheckedChanged
        picThen.Enabled = True
        cmbThenWorkflows.Enabled = True
        chkThenCommandsOnly.Enabled = True
        cmbThenPlugins.Enabled = False
        cmdThenSetupPlugin.Enabled = False
        chkThenExit.Enabled = True
    End Sub

    ''' <summary>
    ''' Plugin action: only the plugin combo, its setup button and the exit flag are usable.
    ''' </summary>
    Private Sub optThenRunPlugin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optThenRunPlugin.CheckedChanged
        picThen.Enabled = False
        cmbThenWorkflows.Enabled = False
        chkThenCommandsOnly.Enabled = False
        cmbThenPlugins.Enabled = True
        cmdThenSetupPlugin.Enabled = True
        chkThenExit.Enabled = True
    End Sub

    ''' <summary>
    ''' Continue and Abort need no target, so every Then control, the exit flag included, is
    ''' disabled.
    ''' </summary>
    Private Sub optThenContinue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optThenContinue.CheckedChanged
        picThen.Enabled = False
        cmbThenWorkflows.Enabled = False
        chkThenCommandsOnly.Enabled = False
        cmbThenPlugins.Enabled = False
        cmdThenSetupPlugin.Enabled = False
        chkThenExit.Enabled = False
    End Sub

    Private Sub optThenAbort_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optThenAbort.CheckedChanged
        picThen.Enabled = False
        cmbThenWorkflows.Enabled = False
        chkThenCommandsOnly.Enabled = False
        cmbThenPlugins.Enabled = False
        cmdThenSetupPlugin.Enabled = False
        chkThenExit.Enabled = False
    End Sub

    ''' <summary>
    ''' SetupPlugin receives the options with "]|[" separators and returns the edited string, which
    ''' is stored back with "}|{". An empty result leaves the existing options unchanged, and
    ''' nothing happens until a plugin is chosen.
    ''' </summary>
    Private Sub cmdThenSetupPlugin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThenSetupPlugin.Click
        If cmbThenPlugins.Text <> "" Then
            Dim WorkString As String = SetupPlugin(cmbThenPlugins.Text, Replace(SetVarOptionsTHEN, "}|{", "]|["))
            If WorkString <> "" Then
                SetVarOptionsTHEN = Replace(WorkString, "]|[", "}|{")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the Then-branch handlers for the Else controls.
    ''' </summary>
    Private Sub optElseWorkflow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optElseWorkflow.CheckedChanged
        picElse.Enabled = True
        cmbElseWorkflow.Enabled = True
        chkElseCommandsOnly.Enabled = True
        cmbElsePlugins.Enabled = False
        cmdElseSetupPlugin.Enabled = False
        chkElseExit.Enabled = True
    End Sub

    Private Sub optElseRunPlugin_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optElseRunPlugin.CheckedChanged
        picElse.Enabled = False
        cmbElseWorkflow.Enabled = False
        chkElseCommandsOnly.Enabled = False
        cmbElsePlugins.Enabled = True
        cmdElseSetupPlugin.Enabled = True
        chkElseExit.Enabled = True
    End Sub

    Private Sub optElseContinue_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optElseContinue.CheckedChanged
        picElse.Enabled = False
        cmbElseWorkflow.Enabled = False
        chkElseCommandsOnly.Enabled = False
        cmbElsePlugins.Enabled = False
        cmdElseSetupPlugin.Enabled = False
        chkElseExit.Enabled = False
    End Sub

    Private Sub optElseAbort_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optElseAbort.CheckedChanged
        picElse.Enabled = False
        cmbElseWorkflow.Enabled = False
        chkElseCommandsOnly.Enabled = False
        cmbElsePlugins.Enabled = False
        cmdElseSetupPlugin.Enabled = False
        chkElseExit.Enabled = False
    End Sub

    ''' <summary>
    ''' Same round trip as the Then setup button, using the Else options.
    ''' </summary>
    Private Sub cmdElseSetupPlugin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdElseSetupPlugin.Click
        If cmbElsePlugins.Text <> "" Then
            Dim WorkString As String = SetupPlugin(cmbElsePlugins.Text, Replace(SetVarOptionsELSE, "}|{", "]|["))
            If WorkString <> "" Then
                SetVarOptionsELSE = Replace(WorkString, "]|[", "}|{")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each picture box first focuses its field, then opens the shared menu at the click point.
    ''' </summary>
    Private Sub picData1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picData1.MouseDown
        txtData1.Focus()
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picData2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picData2.MouseDown
        txtData2.Focus()
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picThen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picThen.MouseDown
        cmbThenWorkflows.Focus()
        ' Clears the text selection that focusing the combo may leave.
        cmbThenWorkflows.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picElse_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picElse.MouseDown
        cmbElseWorkflow.Focus()
        cmbElseWorkflow.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    ''' <summary>
    ''' Options belong to the previously chosen plugin, so picking another plugin discards them.
    ''' </summary>
    Private Sub cmbThenPlugins_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbThenPlugins.SelectedIndexChanged
        SetVarOptionsTHEN = ""
    End Sub

    Private Sub cmbElsePlugins_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbElsePlugins.SelectedIndexChanged
        SetVarOptionsELSE = ""
    End Sub
End Class
