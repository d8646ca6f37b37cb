' Lets the user pick a flow group and flow name and returns the pair to the caller in gData as
' "group,name". On load, the group list is filled from the FlowGroups table of the CommandTracking
' database, and the boxes are preset from garrData(0) and garrData(1). Choosing a group reloads
' the name list with only that group's rows. Each lookup opens the database and closes its handle
' before returning.
Option Explicit On

Imports JalraTec.modDatabaseObjects
Imports JalraTec.modManagerCommon

Public Class frmCommandTrackingDeleteFlow

    Private Sub frmCommandTrackingDeleteFlow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            If OpenWEBDatabase(gDatabasePresets("CommandTracking"), True, False) Then
                If gDatabase("CommandTracking").Database.IsTableExists("FlowGroups") Then
                    ' Tables(0) is read right after IsTableExists, so this depends on that check
                    ' having loaded the FlowGroups rows. A group found on several rows is added
                    ' once per row.
                    For Each dbRow As DataRow In gDatabase("CommandTracking").Database.Connection.DataSet.Tables(0).Rows
                        cmbFlowGroup.Items.Add(dbRow("FlowGroupName") & "")
                    Next
                End If
                dbCloseHandle("CommandTracking")
            End If

            ' An empty garrData entry leaves that box unchanged, so either value, both or neither
            ' may be preset.
            If garrData(0) <> "" Then
                .cmbFlowGroup.Text = garrData(0)
            End If
            If garrData(1) <> "" Then
                .cmbFlowName.Text = garrData(1)
            End If
        End With
    End Sub
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If cmbFlowGroup.Text = "" Then
            ErrorProvider1.SetError(cmbFlowGroup, "Flow Group Name cannot be blank")
            Exit Sub
        Else
            ' The group error is cleared before the name is checked, so a stale message goes away
            ' once the group is filled in.
            ErrorProvider1.SetError(cmbFlowGroup, "")
            If cmbFlowName.Text = "" Then
                ErrorProvider1.SetError(cmbFlowName, "Flow Name cannot be blank")
                Exit Sub
            Else
                ErrorProvider1.SetError(cmbFlowName, "")
                ' For group Main and name Flow1, gData becomes "Main,Flow1".
                gData = cmbFlowGroup.Text & ","
                gData = gData & cmbFlowName.Text
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        End If
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub picFlowGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowGroup.MouseDown
        cmbFlowGroup.Focus()
        cmbFlowGroup.SelectionLength = 0
        ' The popup opens at the click point, with the related combo focused and its selection
        ' emptied.
        ContextPopupMenu.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picFlowName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowName.MouseDown
        cmbFlowName.Focus()
        cmbFlowName.SelectionLength = 0
        ContextPopupMenu.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub cmbFlowGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFlowGroup.SelectedIndexChanged
        ' The list is cleared before the lookup, so it stays empty if the database cannot be
        ' opened or the group has no rows.
        cmbFlowName.Items.Clear()
        If OpenWEBDatabase(gDatabasePresets("CommandTracking"), True, False) Then
            ' The second argument is a filter on FlowGroupName, and single quotes are doubled so a
            ' name like O'Neil stays one quoted literal, 'O''Neil'.
            If gDatabase("CommandTracking").Database.IsTableExists("FlowGroups", "[FlowGroupName]=" & Chr(39) & cmbFlowGroup.Text.Replace("'", "''") & Chr(39)) Then
                For Each dbRow As DataRow In gDatabase("CommandTracking").Database.Connection.DataSet.Tables(0).Rows
                    cmbFlowName.Items.Add(dbRow("FlowName") & "")
                Next
            End If
            dbCloseHandle("CommandTracking")
        End If
    End Sub
End Class
