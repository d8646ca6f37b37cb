''' <summary>
''' A dialog that edits one for-each command, which loops over lines in a file, records in a
''' recordset or parts of a string and runs either a workflow or a plugin for each item. On load it
''' fills its lists from the global variables, database presets, workflows and plugins, then shows
''' the saved settings read from garrData by index. On OK it checks the required fields and writes
''' the same thirteen fields, in the same order, into gData joined by "]|[", then sets DialogResult.
''' Plugin options are kept in SetVarOptionsTHEN with "}|{" separators so they can sit inside that
''' outer list. Every picture box shows the one shared popup menu after focusing the control it
''' belongs to.
''' </summary>
Public Class frmCommandForEach

    ''' <summary>
    ''' Starts as an empty menu and is replaced on load by ContextPopupMenu(); all picture-box
    ''' MouseDown handlers show this one instance.
    ''' </summary>
    Private myPopup As ContextMenuStrip = New ContextMenuStrip

    Public Sub New()
        ' Required by the Windows Form Designer
        InitializeComponent()
    End Sub

    Private Sub frmCommandForEach_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            'add pre configured variables to variables list
            .cmbVarname.Items.Clear()
            ' "<ForEachValue>" is always the first item and the default; a saved variable name
            ' replaces it later only if it is one of the names added here.
            .cmbVarname.Items.Add("<ForEachValue>")
            If gVariables IsNot Nothing Then
                For Each objTmp As Object In gVariables
                    .cmbVarname.Items.Add("<" & objTmp.varName & ">")
                Next
            End If
            If gVariablesShared IsNot Nothing Then
                For Each objTmp As Object In gVariablesShared
                    .cmbVarname.Items.Add("<" & objTmp.varName & ">")
                Next
            End If
            .cmbVarname.Text = "<ForEachValue>"

            'Add pre configured DatabaseObject handles
            If gInfo.DBO Then
                pageRecordInRecordset.Enabled = True
                .cmbHandle.Items.Clear()
                For Each obj As Object In gDatabasePresets
                    .cmbHandle.Items.Add(obj.dbName)
                Next
            Else
                pageRecordInRecordset.Enabled = False
            End If

            '
            'add gWorkflows
            '
            For Each objWF As clsWorkflow In gWorkflows
                ' Two passes put non-shared workflows before shared ones; entries marked as
                ' separators are left out in both.
                If objWF.isShared = False Then
                    If Not objWF.Enabled = enumEnabled.eSeparator Then
                        .cmbWorkflows.Items.Add(objWF.Name)
                    End If
                End If
            Next

            For Each objWF As clsWorkflow In gWorkflows
                If objWF.isShared = True Then
                    If Not objWF.Enabled = enumEnabled.eSeparator Then
                        .cmbWorkflows.Items.Add(objWF.Name)
                    End If
                End If
            Next

            '
            'populate plugins combobox
            '
            For Each objPlugin As clsPlugin In gPlugins
                ' Internal plugins and plugins with an empty Command are left out.
                If (objPlugin.isInternal = False) And (objPlugin.Command <> "") Then
                    .cmbPlugins.Items.Add(objPlugin.Command)
                End If
            Next

            '
            'get the options from main command
            '
            Dim _runtype As String = garrData(0)
            ' garrData holds 0 run type, 1 workflow, 2 commands-only flag, 3 plugin, 4 plugin
            ' options, 5 source kind, 6 file, 7 ignore flag, 8 handle, 9 column, 10 string, 11
            ' separator and 12 result variable. Any run type other than "PLUGIN", including empty,
            ' selects the workflow option.
            If _runtype = "PLUGIN" Then
                .optRunPlugin.Checked = True
            Else
                .optWorkflow.Checked = True
            End If
            .cmbWorkflows.Text = garrData(1)
            ' The "1" or "0" string is converted to Boolean implicitly; an empty string is skipped
            ' because converting "" to Boolean throws.
            If garrData(2) <> "" Then .chkCommandsOnly.Checked = garrData(2)
            ' The plugin options below are assigned after the plugin text because
            ' cmbPlugins_SelectedIndexChanged resets SetVarOptionsTHEN.
            .cmbPlugins.Text = garrData(3)
            'Store Plugin SetVariables
            SetVarOptionsTHEN = garrData(4)

            'object options
            Dim _opts As String = garrData(5)
            ' Any other value leaves whichever page the designer selected.
            If _opts = "file" Then
                .navMain.SelectedPage = .pageLineInFile
            ElseIf _opts = "rs" Then
                .navMain.SelectedPage = .pageRecordInRecordset
            ElseIf _opts = "string" Then
                .navMain.SelectedPage = .pagePartInString
            End If
            .txtFile.Text = garrData(6)
            If garrData(7) <> "" Then .chkIgnore.Checked = garrData(7)
            .cmbHandle.Text = garrData(8)
            .txtColName.Text = garrData(9)
            .txtString.Text = garrData(10)
            .txtSeparator.Text = garrData(11)
            If garrData(12) <> "" Then
                ' A saved name not in the list, for example a variable that no longer exists,
                ' leaves "<ForEachValue>" selected.
                If cmbVarname.Items.Contains(garrData(12)) = True Then
                    .cmbVarname.Text = garrData(12)
                End If
            End If

            myPopup = ContextPopupMenu()
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        With Me

            ' The checks compare tab captions, the same strings the Select Case below relies on.
            ' Only the first failing check is flagged, in the order file, workflow, plugin, and
            ' the form stays open because DialogResult is not set.
            If (navMain.SelectedPage.Text = "Line In File") And (txtFile.Text = "") Then
                ErrorProvider1.SetError(txtFile, "Filename not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(txtFile, "")
            End If

            If (optWorkflow.Checked = True) And (cmbWorkflows.Text = "") Then
                ErrorProvider1.SetError(cmbWorkflows, "Workflow not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(cmbWorkflows, "")
            End If

            If (optRunPlugin.Checked = True) And (cmbPlugins.Text = "") Then
                ErrorProvider1.SetError(cmbPlugins, "Plugin not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(cmbPlugins, "")
            End If

            '
            'workflow or plugin
            '
            If optWorkflow.Checked = True Then
                ' Example: workflow "Main" with commands only, file page, path C:\x.txt and
                ' defaults gives
                ' "WORKFLOW]|[Main]|[1]|[]|[]|[file]|[C:\x.txt]|[0]|[]|[]|[]|[]|[<ForEachValue>".
                ' The workflow and plugin fields are both saved whichever option is chosen.
                gData = "WORKFLOW]|["
            Else
                gData = "PLUGIN]|["
            End If

            '
            'workflows
            '
            gData &= cmbWorkflows.Text & "]|["

            '
            'CommandsOnly
            '
            If chkCommandsOnly.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If

            '
            'plugins
            '
            gData &= cmbPlugins.Text & "]|["

            'plugin options
            gData &= SetVarOptionsTHEN & "]|["

            '
            'file/recordset/string
            '
            Select Case .navMain.SelectedPage.Text
                Case "Line In File"
                    gData &= "file]|["
                Case "Record In Recordset"
                    gData &= "rs]|["
                Case "Part In String"
                    gData &= "string]|["
            End Select

            '
            'textbox fields
            '
            gData &= .txtFile.Text & "]|["
            If .chkIgnore.Checked = True Then
                gData &= "1]|["
            Else
                gData &= "0]|["
            End If
            gData &= .cmbHandle.Text & "]|["
            gData &= .txtColName.Text & "]|["
            gData &= .txtString.Text & "]|["
            gData &= .txtSeparator.Text & "]|["

            '
            'save results variable
            '
            gData &= .cmbVarname.Text

            '
            'return ok to managers form
            '
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        '
        'close form
        '
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseFile.Click
        With OpenFileDialog1
            ' The current text is used as the start file only when it is not empty and holds no
            ' "<" variable placeholder.
            If (Not txtFile.Text = "") AndAlso (Not txtFile.Text.Contains("<")) Then
                .FileName = txtFile.Text
            End If
            .Filter = "All files (*.*)|*.*"
            If .ShowDialog = DialogResult.OK Then
                txtFile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub picFile_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFile.MouseDown
        txtFile.Focus()
        ' The menu opens at the click point, relative to the picture box that was clicked.
        myPopup.Show(sender, e.Location)
    End Sub

#Region "Configure Commands"
    Private Sub optWorkflow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWorkflow.CheckedChanged
        ' This handler and optRunPlugin_CheckedChanged set the same five controls to opposite
        ' states, so only the chosen mode's controls can be edited.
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
        If cmbPlugins.Text <> "" Then
            ' SetupPlugin receives the options with "]|[" separators and its result is converted
            ' back to "}|{"; an empty result keeps the current options.
            Dim _rtnStr As String = SetupPlugin(cmbPlugins.Text, Replace(SetVarOptionsTHEN, "}|{", "]|["))
            If _rtnStr <> "" Then SetVarOptionsTHEN = Replace(_rtnStr, "]|[", "}|{")
        End If
    End Sub

    Private Sub PictureBox1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        cmbWorkflows.Focus()
        ' Clears the selection that Focus can leave on the combo text before the menu opens.
        cmbWorkflows.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub
#End Region

#Region "Configure RecordInRecordset"
    Private Sub PictureBox2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
        txtColName.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub PictureBox3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        cmbHandle.Focus()
        ' Clears the selection that Focus can leave on the handle text before the menu opens.
        cmbHandle.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub
#End Region

#Region "Configure PartInString"
    Private Sub picString_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picString.MouseDown
        txtString.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picSeparator_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picSeparator.MouseDown
        txtSeparator.Focus()
        myPopup.Show(sender, e.Location)
    End Sub
#End Region

    'Combobox plugins
    Private Sub cmbPlugins_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles cmbPlugins.SelectedIndexChanged
        ' Options set up for the previously selected plugin are dropped whenever the selection
        ' changes.
        SetVarOptionsTHEN = ""
    End Sub

End Class
