''' <summary>
''' Dialog that collects a flow group, flow name, step, status, message and job name, and on OK
''' packs them into the shared gData string as six tab-separated fields. Choosing a group loads that
''' group's distinct flow names from the web database. Choosing a name loads that flow's steps in
''' step-number order, or 25 generic steps when the flow has none. It then preselects the step in
''' gSelectedWorkflow.TrackingStep if that step is in range. gData is written only on the OK path,
''' so Cancel leaves it as it was.
''' </summary>
Public Class frmCommandTrackingUpdateLog
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Me.Load, AddressOf frmCommandTrackingUpdateFlow_Load
    End Sub

    ''' <summary>
    ''' Checks group, name, step and job name in that order and stops at the first missing one,
    ''' marking it with ErrorProvider. Each check that passes clears its earlier mark. Status and
    ''' message may be left empty.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        If cmbFlowGroup.Text = "" Then
            ErrorProvider1.SetError(cmbFlowGroup, "Please select a Flow Group")
        Else
            ErrorProvider1.SetError(cmbFlowGroup, "")

            If cmbFlowName.Text = "" Then
                ErrorProvider1.SetError(cmbFlowName, "Please select a Flow Name")
            Else
                ErrorProvider1.SetError(cmbFlowName, "")

                If listSteps.SelectedItem Is Nothing Then
                    ErrorProvider1.SetError(listSteps, "Please select a Flow Step")
                Else
                    ErrorProvider1.SetError(listSteps, "")

                    If txtJobName.Text = "" Then
                        ErrorProvider1.SetError(txtJobName, "Please add a Job Name")
                    Else
                        ErrorProvider1.SetError(txtJobName, "")

                        gData = cmbFlowGroup.Text & vbTab
                        gData = gData & cmbFlowName.Text & vbTab
                        ' Writes the 1-based list position, not the number shown in the item text.
                        ' Picking the third item writes "3" even if its stepnum is 5.
                        gData = gData & (listSteps.SelectedIndex + 1).ToString & vbTab
                        gData = gData & cmbStepStatus.Text & vbTab
                        gData = gData & txtStepMessage.Text & vbTab
                        gData = gData & txtJobName.Text

                        ' Setting DialogResult closes the modal dialog. If any check failed, the
                        ' form stays open with the error marks shown.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Each entry uses the same "NN, name" format as database steps, with the number standing in
    ''' for the name, so 7 becomes "07, 7".
    ''' </summary>
    Private Sub InitSteps()
        Dim indexCount As Integer

        listSteps.Items.Clear()

        For indexCount = 1 To 25
            listSteps.Items.Add(indexCount.ToString.PadLeft(2, "0"c) & ", " & indexCount.ToString)
        Next
    End Sub

    Private Sub cmbFlowGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlowGroup.SelectedIndexChanged
        Dim row As DataRow

        ' Steps are cleared too, since they belonged to the previous group's flow.
        cmbFlowName.Items.Clear()
        listSteps.Items.Clear()

        If OpenWEBDatabase(gDatabasePresets("web"), True, False) Then
            ' Single quotes are doubled so the text stays inside the SQL literal, so O'Neil
            ' becomes O''Neil.
            If gDatabase("web").Query.Exists("SELECT DISTINCT flowname FROM gwfc_flowname WHERE flowgroup='" & Replace(cmbFlowGroup.Text, "'", "''") & "'") Then
                For Each row In gDatabase("web").Query.Result.Tables.Item(0).Rows
                    cmbFlowName.Items.Add(row("flowname") & "")
                Next
            End If

            ' The handle is closed only when the open succeeded.
            dbCloseHandle("web")
        End If
    End Sub

    Private Sub cmbFlowName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlowName.SelectedIndexChanged
        If OpenWEBDatabase(gDatabasePresets("web"), True, False) Then
            Dim row As DataRow
            Dim data As String

            If gDatabase("web").Query.Exists("SELECT stepnum, stepname FROM gwfc_flowstep WHERE flowname='" & Replace(cmbFlowName.Text, "'", "''") & "' AND flowgroup='" & Replace(cmbFlowGroup.Text, "'", "''") & "' ORDER BY stepnum") Then
                listSteps.Items.Clear()

                ' A flow with no step rows falls back to the generic 25 steps, so a step can still
                ' be picked.
                If gDatabase("web").Query.Result.Tables.Item(0).Rows.Count > 0 Then
                    For Each row In gDatabase("web").Query.Result.Tables.Item(0).Rows
                        data = row("stepnum").ToString.PadLeft(2, "0"c) & ", " & row("stepname") & ""

                        listSteps.Items.Add(data)
                    Next
                Else
                    InitSteps()
                End If

                ' TrackingStep is 1-based and 0 means none. For example, 4 with 10 items selects
                ' index 3, while 12 with 10 items leaves the selection unset.
                If gSelectedWorkflow.TrackingStep <> 0 Then
                    If gSelectedWorkflow.TrackingStep <= listSteps.Items.Count Then
                        listSteps.SelectedIndex = gSelectedWorkflow.TrackingStep - 1
                    End If
                End If
            End If

            dbCloseHandle("web")
        End If

    End Sub

    ''' <summary>
    ''' Each picture-box handler focuses its field and opens the shared context menu at the click
    ''' point. For combo boxes, SelectionLength 0 drops any highlighted text first.
    ''' </summary>
    Private Sub picFlowGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowGroup.MouseDown
        cmbFlowGroup.Focus()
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

    Private Sub picJobName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picJobName.MouseDown
        txtJobName.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picStepMessage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picStepMessage.MouseDown
        txtStepMessage.Focus()
        ContextPopupMenu.Show(sender, e.Location)
    End Sub

    ''' <summary>
    ''' Replaces whatever steps are listed with the generic 25, which also drops the current
    ''' selection.
    ''' </summary>
    Private Sub cmdInitSteps_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdInitSteps.Click
        InitSteps()
    End Sub
End Class
