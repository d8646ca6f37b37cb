''' <summary>
''' Lets the user choose a command-tracking group name and hands it back to the caller. On load it
''' fills the combo box from the FMS database's CommandTrackingGroups table, if that table exists,
''' and preselects garrData(0) when it is non-empty. OK needs non-empty text, stores it in gData and
''' closes with OK, while Cancel leaves gData untouched.
''' </summary>
Public Class frmCommandTrackingDeleteGroup

    Private Sub frmCommandTrackingDeleteGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            If OpenWEBDatabase(CType(gDatabasePresets("FMS"), clsDBpreset), True, False) Then
                If gDatabase("FMS").Connection.TableExists("CommandTrackingGroups") AndAlso gDatabase("FMS").Connection.GetDataSet("SELECT GroupName FROM CommandTrackingGroups") Then
                    ' Rows come from the group-name query just run.
                    For Each dr As DataRow In gDatabase("FMS").Connection.LastQuery.DataSet.Tables(0).Rows
                        ' Appending "" turns a null GroupName into an empty string before it is
                        ' added.
                        .cmbFlowGroup.Items.Add(dr.Item("GroupName") & "")
                    Next
                End If
                dbCloseHandle("FMS")
            End If

            If garrData(0) <> "" Then
                .cmbFlowGroup.Text = garrData(0)
            End If
        End With

    End Sub


    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If Me.cmbFlowGroup.Text = "" Then
            Me.ErrorProvider1.SetError(Me.cmbFlowGroup, "Please select a group from the list")
            Exit Sub
        End If

        ' Clears any error left by an earlier empty OK click.
        ErrorProvider1.SetError(cmbFlowGroup, "")

        gData = Me.cmbFlowGroup.Text
        ' On a modal form, setting DialogResult closes the dialog.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub


    Private Sub picFlowGroup_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowGroup.MouseDown
        Me.cmbFlowGroup.Focus()
        ' Clears any highlighted text before the popup menu opens.
        Me.cmbFlowGroup.SelectionLength = 0

        ContextPopupMenu.Show(sender, e.Location)
    End Sub

End Class
