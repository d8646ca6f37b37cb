' Fills the update-step controls from the case tracking database. Choosing a group reloads its
' flow names, and choosing a flow reloads that flow's steps, falling back to 25 numbered
' placeholder steps when none are stored. Each query opens the connection, reads rows from the
' first table of the last query's data set, then closes the handle.
Imports JalraTec.modDatabaseInstaller
Imports JalraTec.modDatabaseObjects
Imports JalraTec.modManagerCommon
Imports JalraTec.extensions
Imports JalraTec.frmMain
Imports JalraTec.modGlobals
Imports System.Drawing
Imports JalraTec.frmStaffAssignments

Partial Public Class frmCommandTracking
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

#Region "Update Step Functions"

    Private Sub cmbUpdateStepGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUpdateStepGroup.SelectedIndexChanged

        ' Both lists are cleared before the connection is opened, so a failed connection or query
        ' leaves them empty rather than showing another group's entries.
        cmbUpdateStepFlowName.Items.Clear()
        listUpdateStepSteps.Items.Clear()

        If OpenWEBDatabase(gDatabasePresets(DB_CASETRACKING), True, False) Then

            ' Each quote in the group text is doubled so that it stays inside the quoted literal.
            If gDatabase(DB_CASETRACKING).Connection.GetDataSet(SELECT_UPDATESTEPFLOWNAME & " where " & gDBCON & "p_flowgroupname" & gDBC & "=" & Quote & cmbUpdateStepGroup.Text.Replace(Quote, Quote & Quote) & Quote) Then
                For Each row As DataRow In gDatabase(DB_CASETRACKING).Connection.LastQuery.DataSet.tables(0).rows
                    cmbUpdateStepFlowName.Items.Add(row.item("wflow_name") & "")
                Next
            End If

            ' The handle is closed whether or not the query succeeded.
            dbCloseHandle(DB_CASETRACKING)
        End If

    End Sub

    Private Sub cmbUpdateStepFlowName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If OpenWEBDatabase(gDatabasePresets(DB_CASETRACKING), True, False) Then

            If gDatabase(DB_CASETRACKING).Connection.GetDataSet("select * from wflow_steps where wflow_name=" & Quote + cmbUpdateStepFlowName.Text.Replace(Quote, Quote & Quote) + Quote + " and wflow_group=" & Quote + cmbUpdateStepGroup.Text.Replace(Quote, Quote & Quote) + Quote) Then

                listUpdateStepSteps.Items.Clear()

                If gDatabase(DB_CASETRACKING).Connection.LastQuery.DataSet.tables(0).rows.count > 0 Then
                    For Each row As DataRow In gDatabase(DB_CASETRACKING).Connection.LastQuery.DataSet.tables(0).rows
                        ' Padding to two digits makes sequence 5 read "05: " while 12 stays "12:
                        ' ", so entries line up.
                        Dim col1 As String = row.Item("tstep_seq").ToString.PadLeft(2, "0"c) & ": " & row.Item("tstep_desc") & ""

                        listUpdateStepSteps.Items.Add(col1)
                    Next
                Else
                    InitSteps()
                End If

                ' TrackingStep is 1-based, so a value of 3 selects index 2. Zero or a value past
                ' the item count leaves the selection unchanged.
                If gSelectedWorkflow.TrackingStep <> 0 AndAlso gSelectedWorkflow.TrackingStep <= listUpdateStepSteps.Items.Count Then
                    listUpdateStepSteps.SelectedIndex = gSelectedWorkflow.TrackingStep - 1
                End If
            End If

            dbCloseHandle(DB_CASETRACKING)
        End If

    End Sub


    Private Sub InitSteps()
        Dim i As Integer

        listUpdateStepSteps.Items.Clear()

        For i = 1 To 25
            ' For i = 3 this adds "03.3".
            listUpdateStepSteps.Items.Add(i.ToString.PadLeft(2, "0"c) & "." & i.ToString)
        Next
    End Sub

    Private Sub cmdUpdateStepInitSteps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdateStepInitSteps.Click
        InitSteps()
    End Sub

#End Region

End Class
