' Edits a workflow-trigger setting held in setupData as a tab-separated string: the workflow name,
' then 1 or 0 for the commands-only checkbox. Load fills the combo from gWorkflows and restores
' both fields from setupData, and OK rebuilds setupData from the controls, so callers set it
' before showing the dialog and read it after an OK result.
Imports JalraTec.Localization

Public Class frmTriggerWorkflow
    Public setupData As String

    Private Sub frmTriggerWorkflow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim wf As clsWorkflow
        Dim sp() As String

        With Me
            .cmbWorkflows.Items.Clear()
            For Each wf In modCommonAll.gWorkflows
                .cmbWorkflows.Items.Add(wf.Name)
            Next

            If setupData <> "" Then
                ' For example "Main" & vbTab & "1" splits into sp(0) = "Main" and sp(1) = "1".
                sp = Split(setupData, vbTab, -1, CompareMethod.Text)
                If sp(0) <> "" Then
                    ' A saved name that is not among the current workflows is ignored, so the
                    ' combo stays unselected.
                    If .cmbWorkflows.Items.Contains(sp(0)) Then
                        .cmbWorkflows.Text = sp(0)
                    End If
                End If
                If sp(1) <> "" Then
                    ' CBool turns "1" into True and "0" into False.
                    .chkCommandsOnly.Checked = CBool(sp(1))
                End If
            End If
        End With
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' OK with no selection shows a warning and leaves the dialog open with setupData
        ' unchanged.
        If Me.cmbWorkflows.SelectedItem Is Nothing Then
            MessageBox.Show(Translate.GetEUItext(654), Translate.GetEUItext(695), Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Else
            setupData = ""
            setupData &= cmbWorkflows.Text & vbTab
        End If
        If chkCommandsOnly.Checked Then
            setupData &= "1"
        Else
            setupData &= "0"
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
