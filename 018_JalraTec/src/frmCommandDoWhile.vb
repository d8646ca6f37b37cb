' Edits the settings of a do-while command step in a dialog. On load it fills the workflow and
' plugin lists, then spreads the 11 entries of garrData across the controls. SetForm shows or
' hides the second operand and the option checkboxes to suit the chosen operator. On OK the same
' 11 values are joined in the same order with "]|[" into gData. The plugin's own options are kept
' in SetVarOptionsTHEN with "}|{" as their separator, so they never clash with the outer
' separator.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.ServiceProcess
Imports System.Security.Permissions
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports JalraTec.modCommonAll
Imports JalraTec.modManagerCommon

Public Class frmCommandDoWhile
    Dim myPopup As New ContextMenuStrip

    Private Sub frmCommandDoWhile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            Dim oWF As clsWorkflow
            Dim oPL As clsPlugin

            ' Non-shared workflows are listed before shared ones, and separator entries are
            ' skipped in both passes.
            For Each oWF In gWorkflows
                If Not oWF.isShared Then
                    If oWF.Enabled <> enumEnabled.eSeparator Then
                        .cmbWorkflows.Items.Add(oWF.Name)
                    End If
                End If
            Next
            For Each oWF In gWorkflows
                If oWF.isShared Then
                    If oWF.Enabled <> enumEnabled.eSeparator Then
                        .cmbWorkflows.Items.Add(oWF.Name)
                    End If
                End If
            Next

            ' Only plugins that are not internal and have a non-empty command are offered.
            For Each oPL In gPlugins
                If Not oPL.isInternal And Not oPL.Command = "" Then
                    .cmbPlugins.Items.Add(oPL.Command)
                End If
            Next

            .txtData1.Text = garrData(0)
            .cmbOperator.Text = garrData(1)
            ' Flags are stored as "1" or "0", and an empty slot leaves the checkbox at its
            ' designer default instead of failing in CBool.
            If Not garrData(2) = "" Then .chkCase.Checked = CBool(garrData(2))
            .txtData2.Text = garrData(3)
            .cmbWorkflows.Text = garrData(4)
            If Not garrData(5) = "" Then .chkCommandsOnly.Checked = CBool(garrData(5))
            If Not garrData(6) = "" Then .chkNot.Checked = CBool(garrData(6))

            'STEP - PLUGIN
            Select Case garrData(7)
                Case "WORKFLOW" : .optWorkflow.Checked = True
                Case "PLUGIN" : .optRunPlugin.Checked = True
                Case Else : .optWorkflow.Checked = True
            End Select
            If Not garrData(9) = "" Then .chkMoveNext.Checked = CBool(garrData(9))
            .cmbPlugins.Text = garrData(10)
            ' This must follow the assignment to cmbPlugins.Text. Setting that text can change the
            ' selected index, and cmbPlugins_SelectedIndexChanged then clears SetVarOptionsTHEN,
            ' which would lose the stored options.
            SetVarOptionsTHEN = garrData(8)

            SetForm()
            myPopup = ContextPopupMenu()
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The checks run in order and stop at the first failure, so at most one new error is shown
        ' per click. Passing checks clear their earlier error marks.
        If txtData1.Text = "" Then ErrorProvider1.SetError(txtData1, "No value configured!") : Exit Sub Else ErrorProvider1.SetError(txtData1, "")
        If optWorkflow.Checked And cmbWorkflows.Text = "" Then ErrorProvider1.SetError(cmbWorkflows, "Workflow not configured!") : Exit Sub Else ErrorProvider1.SetError(cmbWorkflows, "")
        If optRunPlugin.Checked And cmbPlugins.Text = "" Then ErrorProvider1.SetError(cmbPlugins, "Plugin not configured!") : Exit Sub Else ErrorProvider1.SetError(cmbPlugins, "")

        ' Field order must match the garrData indices read in Load. For example, operator "IsEven"
        ' with workflow "W1" gives "x]|[IsEven]|[0]|[]|[W1]|[0]|[0]|[WORKFLOW]|[]|[0]|[".
        gData = txtData1.Text & "]|["
        gData &= cmbOperator.Text & "]|["
        If chkCase.Checked = True Then gData &= "1]|[" Else gData &= "0]|["
        gData &= txtData2.Text & "]|["
        gData &= cmbWorkflows.Text & "]|["
        If chkCommandsOnly.Checked = True Then gData &= "1]|[" Else gData &= "0]|["
        If chkNot.Checked = True Then gData &= "1]|[" Else gData &= "0]|["
        If optWorkflow.Checked Then gData &= "WORKFLOW]|[" Else gData &= "PLUGIN]|["
        ' The plugin options still use "}|{" here, so their inner separators do not split this
        ' field.
        gData &= SetVarOptionsTHEN & "]|["
        If chkMoveNext.Checked = True Then gData &= "1]|[" Else gData &= "0]|["
        gData &= cmbPlugins.Text

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdSetupPlugin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSetupPlugin.Click
        If cmbPlugins.Text = "" Then Exit Sub
        ' SetupPlugin gets the options with "]|[" separators and returns them in that form. An
        ' empty return leaves the stored options unchanged.
        Dim parms As String = SetupPlugin(cmbPlugins.Text, Replace(SetVarOptionsTHEN, "}|{", "]|["))
        If parms = "" Then Exit Sub
        SetVarOptionsTHEN = Replace(parms, "]|[", "}|{")
    End Sub

    ''' <summary>
    ''' Workflow mode enables the workflow controls and disables the plugin controls.
    ''' optRunPlugin_CheckedChanged does the reverse.
    ''' </summary>
    Private Sub optWorkflow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optWorkflow.CheckedChanged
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

    ''' <summary>
    ''' All controls are first reset to their default visibility, so that switching operators never
    ''' leaves a field hidden by an earlier choice.
    ''' </summary>
    Private Sub SetForm()
        txtData2.Visible = True
        picData2.Visible = True
        chkCase.Visible = True
        chkMoveNext.Visible = False
        Select Case cmbOperator.Text
            'File & Directory
            Case "FileExists", "DirectoryExists"
                txtData2.Visible = False
                picData2.Visible = False
                chkCase.Checked = False
                chkCase.Visible = False
            ' Like the file tests, these operators use only the first operand and are not
            ' case-sensitive.
            Case "ProcesRunning", "IsEven", "IsOdd", "WindowExists", "ServiceRunning"
                txtData2.Visible = False
                picData2.Visible = False
                chkCase.Checked = False
                chkCase.Visible = False
            ' Time and date comparisons keep the second operand but have no case option.
            Case "TimeBefore", "TimeAfter", "DateBefore", "DateAfter"
                chkCase.Checked = False
                chkCase.Visible = False
            ' Only this operator offers chkMoveNext.
            Case "rsEOF"
                chkMoveNext.Visible = True
                txtData2.Visible = False
                picData2.Visible = False
                chkCase.Checked = False
                chkCase.Visible = False
            ' Placeholder text shows the expected comma-separated arguments, but only when the
            ' field is empty, so typed values are never overwritten.
            Case "SubString"
                If txtData1.Text = "" Then txtData1.Text = "string,start,length"
            Case "Left", "Right"
                If txtData1.Text = "" Then txtData1.Text = "string,length"
            Case "RegExpTest"
                txtData2.Visible = False
                picData2.Visible = False
                ' Case sensitivity is forced on before the box is hidden, so the saved flag is
                ' always "1" for this operator.
                chkCase.Checked = True
                chkCase.Visible = False
                If txtData1.Text = "" Then txtData1.Text = "string,re,i"
        End Select
    End Sub

    Private Sub cmbOperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOperator.SelectedIndexChanged
        SetForm()
    End Sub

    ''' <summary>
    ''' The field next to the icon gets focus before the shared popup menu opens at the click point.
    ''' </summary>
    Private Sub picData1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picData1.MouseDown
        txtData1.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picData2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picData2.MouseDown
        txtData2.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        cmbWorkflows.Focus()
        ' Clears any selected text in the workflow box before the popup opens.
        cmbWorkflows.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub cmbPlugins_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPlugins.SelectedIndexChanged
        ' Options set up for one plugin are discarded when another plugin is picked.
        SetVarOptionsTHEN = ""
    End Sub
End Class
