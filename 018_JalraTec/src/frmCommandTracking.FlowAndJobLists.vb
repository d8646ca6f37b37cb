' Fills the flow-name and job-step lists on the command tracking form from the tracking database
' when a group or flow combo changes. Each handler opens the "FSTtracking" preset, runs a filter
' on a named handle, copies columns from the first result table into the target control, and then
' closes that handle. A chosen group supplies the flow names, and the chosen flow and group
' together supply the steps shown in listUpdateJobSteps. When no steps are stored, the list is
' filled with numbered placeholders instead.
Imports Oracle.DataAccess.Client
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.Management
Imports System.Net.Mail
Partial Public Class frmCommandTracking
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    Private Sub cmbDeleteFlowGroup2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDeleteFlowGroup2.SelectedIndexChanged
        ' The combo is cleared before the database opens, so a failed open leaves it empty rather
        ' than showing names from the previous group.
        cmbDeleteFlowName.Items.Clear()

        If Not OpenWEBDatabase(gDatabasePresets.Item("FSTtracking"), True, False) Then
            Exit Sub
        End If
        Dim thisAppRow As DataRow
        ' Single quotes are doubled so the text stays inside one SQL string literal, e.g. O'Neil
        ' becomes O''Neil.
        If gDatabase("FLOW_NAMES").Handle.Query("FLOW_GROUP='" & cmbDeleteFlowGroup2.Text.Replace("'", "''") & "'") Then
            For Each thisAppRow In gDatabase("FLOW_NAMES").Handle.Results.DataSet.Tables(0).Rows
                ' Appending "" turns the field object into a String item.
                cmbDeleteFlowName.Items.Add(thisAppRow("FLOW_NAME") & "")
            Next
        End If
        ' The handle is closed whether or not the query succeeded.
        dbCloseHandle("FLOW_NAMES")
    End Sub

    Private Sub cmbUpdateFlowGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUpdateFlowGroup.SelectedIndexChanged
        cmbUpdateFlowName.Items.Clear()

        If Not OpenWEBDatabase(gDatabasePresets.Item("FSTtracking"), True, False) Then
            Exit Sub
        End If
        Dim thisAppRow As DataRow
        If gDatabase("FLOW_NAMES").Handle.Query("FLOW_GROUP='" & cmbUpdateFlowGroup.Text.Replace("'", "''") & "' ORDER BY FLOW_NAME ASC") Then
            For Each thisAppRow In gDatabase("FLOW_NAMES").Handle.Results.DataSet.Tables(0).Rows
                cmbUpdateFlowName.Items.Add(thisAppRow("FLOW_NAME") & "")
            Next
        End If
        dbCloseHandle("FLOW_NAMES")
    End Sub

    Private Sub cmbUpdateJobGroup_SelectedIndexChanged(sender As Object, e As EventArgs)
        cmbUpdateJobFlowName.Items.Clear()
        ' The steps are cleared as well, because they belonged to a flow from the previously
        ' selected group.
        listUpdateJobSteps.Items.Clear()

        If Not OpenWEBDatabase(gDatabasePresets.Item("FSTtracking"), True, False) Then
            Exit Sub
        End If
        Dim thisAppRow As DataRow
        If gDatabase("FLOW_NAMES").Handle.Query("FLOW_GROUP='" & cmbUpdateJobGroup.Text.Replace("'", "''") & "' ORDER BY FLOW_NAME ASC") Then
            For Each thisAppRow In gDatabase("FLOW_NAMES").Handle.Results.DataSet.Tables(0).Rows
                cmbUpdateJobFlowName.Items.Add(thisAppRow("FLOW_NAME") & "")
            Next
        End If
        dbCloseHandle("FLOW_NAMES")
    End Sub
    Private Sub InitJobSteps()
        Dim i As Integer
        listUpdateJobSteps.Items.Clear()
        ' This produces 25 entries, "01 - 1" through "25 - 25".
        For i = 1 To 25
            listUpdateJobSteps.Items.Add(i.ToString.PadLeft(2, "0"c) & " - " & i.ToString)
        Next
    End Sub

    Private Sub cmdUpdateJobInitSteps_Click(sender As Object, e As EventArgs) Handles cmdUpdateJobInitSteps.Click
        InitJobSteps()
    End Sub

    Private Sub cmbUpdateJobFlowName_SelectedIndexChanged(sender As Object, e As EventArgs)
        If Not OpenWEBDatabase(gDatabasePresets.Item("FSTtracking"), True, False) Then
            Exit Sub
        End If
        Dim thisAppRow As DataRow
        If gDatabase("TRACKING_STEPS").Handle.Query("FLOW_NAME='" & cmbUpdateJobFlowName.Text.Replace("'", "''") & "' AND FLOW_GROUP='" & cmbUpdateJobGroup.Text.Replace("'", "''") & "'") Then
            ' The list is cleared only after a successful query, so a failed query leaves the
            ' earlier steps in place.
            listUpdateJobSteps.Items.Clear()
            If gDatabase("TRACKING_STEPS").Handle.Results.DataSet.Tables(0).Rows.Count > 0 Then
                For Each thisAppRow In gDatabase("TRACKING_STEPS").Handle.Results.DataSet.Tables(0).Rows
                    ' JOB_ITEM is padded to two digits, so item 3 with header "Load" shows as "03)
                    ' Load".
                    Dim thisStepTitle As String = thisAppRow("JOB_ITEM").ToString.PadLeft(2, "0"c) & ") " & thisAppRow("JOB_HEADER") & ""
                    listUpdateJobSteps.Items.Add(thisStepTitle)
                Next
            Else
                InitJobSteps()
            End If
            ' TrackingStep counts from 1, and 0 means no step is selected. Step 3 selects index 2,
            ' and the upper bound check skips selection when the list is shorter.
            If gSelectedWorkflow.TrackingStep <> 0 AndAlso gSelectedWorkflow.TrackingStep <= listUpdateJobSteps.Items.Count Then
                listUpdateJobSteps.SelectedIndex = CInt(gSelectedWorkflow.TrackingStep - 1)
            End If
        End If
        dbCloseHandle("TRACKING_STEPS")
    End Sub
End Class
