''' <summary>
''' Edits one command tracking flow in a modal dialog: a flow group, name, description, step count,
''' a delete-jobs flag and a grid of numbered step descriptions. Load fills the group list from the
''' Steps column of CommandTracking_Steps, then prefills the fields from garrData(0) to garrData(5).
''' cmbSteps_SelectedIndexChanged and cmdInitSteps_Click both discard the grid and rebuild blank
''' numbered rows. cmdOk_Click writes everything back to gData as tab-separated text, in the same
''' field order and step layout that Load reads, then closes the dialog with OK.
''' </summary>
Public Class frmCommandTrackingAddFlow

    Private Sub frmCommandTrackingAddFlow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim cRecordRS As DataRow
        Dim dgrRow As DataGridViewRow
        Dim strSteps As String

        With Me
            ' Group names come from the Default preset's database; if it fails to open or the
            ' table is missing, the list stays empty but the dialog still loads.
            If OpenWEBDatabase(gDatabasePresets("Default"), True, False) Then
                If gDatabase("Reporting").Connection.TableExists("CommandTracking_Steps") AndAlso gDatabase("Reporting").Connection.GetDataSet("SELECT Steps FROM CommandTracking_Steps") Then
                    For Each cRecordRS In gDatabase("Reporting").Connection.LastQuery.DataSet.Tables(0).Rows
                        ' Appending "" turns a null Steps value into an empty item.
                        .cmbFlowGroup.Items.Add(cRecordRS("Steps") & "")
                    Next cRecordRS
                End If
                ' The handle is closed only when the database opened.
                Call dbCloseHandle("Reporting")
            End If
            ' "1" is the step count used when garrData(3) is empty.
            .cmbSteps.Text = "1"

            ' Only a non-empty saved group replaces the combo text, while the name and description
            ' are copied even when empty.
            If garrData(0) <> "" Then Me.cmbFlowGroup.Text = garrData(0)

            .txtFlowName.Text = garrData(1)
            .txtFlowDescription.Text = garrData(2)

            ' Setting the step count can rebuild the grid through cmbSteps_SelectedIndexChanged,
            ' so the saved steps are loaded after it.
            If garrData(3) <> "" Then .cmbSteps.Text = garrData(3)
            ' Takes the "True"/"False" text that cmdOk_Click writes.
            If garrData(4) <> "" Then .chkDeleteJobs.Checked = CBool(garrData(4))

            'fill out the # of steps
            If garrData(5) <> "" Then
                ' Rows built for the step count are replaced by the saved ones, whose numbers are
                ' kept as stored rather than renumbered; for example 3, vertical tab, Init, tab,
                ' 5, vertical tab, End, tab gives two rows, 3/Init and 5/End, and the empty piece
                ' after the last tab is skipped by the next check.
                .gridTrackingGroupSteps.Rows.Clear()
                ' Each entry must hold a vertical tab, with the step number before it and the
                ' description after.
                For Each strSteps In Split(garrData(5), vbTab, -1, CompareMethod.Text)
                    If strSteps <> "" Then
                        dgrRow = New DataGridViewRow
                        dgrRow.CreateCells(.gridTrackingGroupSteps)
                        dgrRow.Cells(0).Value = Split(strSteps, vbVerticalTab, -1, CompareMethod.Text)(0)
                        dgrRow.Cells(1).Value = Split(strSteps, vbVerticalTab, -1, CompareMethod.Text)(1)
                        .gridTrackingGroupSteps.Rows.Add(dgrRow)
                    End If
                Next
            End If
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim dgrrow As DataGridViewRow

        Try
            ' Exiting before DialogResult is set keeps the dialog open so the user can fix the
            ' field.
            If Me.cmbFlowGroup.Text = "" Then Me.ErrorProvider1.SetError(Me.cmbFlowGroup, "Cannot leave Flow Group field blank.") : Exit Sub
            ' Clearing the error after each check removes a marker left by an earlier failed
            ' click.
            Me.ErrorProvider1.SetError(Me.cmbFlowGroup, "")
            If Me.txtFlowName.Text = "" Then Me.ErrorProvider1.SetError(Me.txtFlowName, "Cannot leave Step Name field blank.") : Exit Sub
            Me.ErrorProvider1.SetError(Me.txtFlowName, "")

            ' Each header field ends in a tab; for group G, name N, an empty description, 2 steps
            ' and the box checked, this builds G, N, an empty field, 2 and True, each followed by
            ' a tab, before any step entries.
            gData = Me.cmbFlowGroup.Text & vbTab
            gData = gData & Me.txtFlowName.Text & vbTab
            gData = gData & Me.txtFlowDescription.Text & vbTab
            gData = gData & Me.cmbSteps.Text & vbTab
            If Me.chkDeleteJobs.Checked = True Then
                gData = gData & "True" & vbTab
            Else
                gData = gData & "False" & vbTab
            End If
            For Each dgrrow In Me.gridTrackingGroupSteps.Rows
                ' Stops at the first row with an empty description, so later rows are dropped. A
                ' row never edited also counts as empty.
                If dgrrow.Cells(1).Value <> "" Then
                    'normal group and column.....
                    If dgrrow.Index < Me.gridTrackingGroupSteps.Rows.Count Then
                        ' Convert.ToString turns an unset step-number cell into an empty string
                        ' instead of failing on Nothing.
                        gData = gData & Convert.ToString(dgrrow.Cells(0).Value) & vbVerticalTab & dgrrow.Cells(1).Value.ToString & vbTab
                    End If
                Else
                    Exit For
                End If
            Next
            ' Setting DialogResult closes the modal dialog, with gData holding the finished text.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            ' On an error DialogResult stays unset, so the dialog remains open and gData may
            ' already hold part of the new text.
            MessageBox.Show(ex.Message, "[frmCommandTrackingAddFlow.cmdOk_Click]", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' gData is not touched here, so it keeps whatever it held before.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picFlowName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowName.MouseDown
        ' The field gets focus before the popup opens, and the menu is placed at the click point,
        ' which is relative to the picture box that raised the event.
        Me.txtFlowName.Focus()
        With ContextPopupMenu()
            .Show(sender, e.Location)
        End With
    End Sub

    Private Sub picFlowDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowDescription.MouseDown
        ' Same pattern as picFlowName_MouseDown, for the description box.
        Me.txtFlowDescription.Focus()
        With ContextPopupMenu()
            .Show(sender, e.Location)
        End With
    End Sub

    Private Sub cmbSteps_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSteps.SelectedIndexChanged
        Dim intRows As Integer
        Dim dgrCurrent As DataGridViewRow
        Dim intSteps As Integer
        ' Any descriptions typed into the grid are discarded; for "3" the loop adds rows numbered
        ' 1, 2 and 3 with empty descriptions, and "0" adds none.
        Me.gridTrackingGroupSteps.Rows.Clear()
        intRows = 1
        ' The text must be numeric; the list offers 1 to 25.
        intSteps = Me.cmbSteps.Text
        Do Until intRows > intSteps
            dgrCurrent = New DataGridViewRow
            dgrCurrent.CreateCells(Me.gridTrackingGroupSteps)

            dgrCurrent.Cells(0).Value = intRows.ToString
            Me.gridTrackingGroupSteps.Rows.Add(dgrCurrent)
            intRows += 1
        Loop
    End Sub

    Private Sub picFlowGroup_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowGroup.MouseDown
        Me.cmbFlowGroup.Focus()
        ' Setting SelectionLength to 0 drops any text selection left after focusing, so the group
        ' text is not highlighted while the menu is open.
        Me.cmbFlowGroup.SelectionLength = 0
        With ContextPopupMenu()
            .Show(sender, e.Location)
        End With
    End Sub

    Private Sub picSteps_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSteps.MouseDown
        Me.cmbSteps.Focus()
        ' Same as picFlowGroup_MouseDown, for the step count box.
        Me.cmbSteps.SelectionLength = 0
        With ContextPopupMenu()
            .Show(sender, e.Location)
        End With
    End Sub

    Private Sub cmdInitSteps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInitSteps.Click
        Dim intSteps As Integer
        Dim dgrRow As DataGridViewRow
        ' All 25 rows are rebuilt without changing cmbSteps, so the saved step count can then
        ' differ from the number of rows; descriptions already typed are lost.
        Me.gridTrackingGroupSteps.Rows.Clear()
        ' 25 matches the largest count in cmbSteps.
        For intSteps = 1 To 25
            dgrRow = New DataGridViewRow
            dgrRow.CreateCells(Me.gridTrackingGroupSteps)
            dgrRow.Cells(0).Value = intSteps.ToString
            Me.gridTrackingGroupSteps.Rows.Add(dgrRow)
        Next
    End Sub
End Class
