' A modal dialog for editing one flow's group, name, status, progress and description. On load it
' fills the group list from JALRATEC_GROUPS and prefills the fields from garrData(0) to
' garrData(4), so the caller must set all five entries first. Picking a group reloads the name
' list from the JALRATEC_WORK_DETAILED rows of that group. OK requires a group and a name, then
' hands the five values back to the caller in gData, joined by semicolons. Each picture box
' focuses its field and opens the shared context menu.
Partial Public Class frmCommandTrackingUpdateFlow

#Region "Form Events"


#Region "Handles MyBase.Load"


    Private Sub frmCommandTrackingUpdateFlow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With Me

            ' The group list is loaded before the prefill below. The handle is closed whenever the
            ' open succeeds, even if no schema was read.
            If OpenWEBDatabase(gDatabasePresets("Data"), True, False) Then
                If gDatabase("Data").GetTableSchema("JALRATEC_GROUPS") Then

                    For Each row As DataRow In gDatabase("Data").Tables("JALRATEC_GROUPS").Rows
                        ' Appending "" turns a DBNull column into an empty string instead of
                        ' raising an error.
                        cmbFlowGroup.Items.Add(row!ZALDEVO_MANGER_GROUP_NAME & "")
                    Next row
                End If


                ' Close the recordset, as we don't need it anymore
                dbCloseHandle("Data.JALRATEC_GROUPS")
            End If

            ' An empty entry leaves the first three fields unchanged, while progress and
            ' description are always overwritten.
            If garrData(0) <> "" Then .cmbFlowGroup.Text = garrData(0)
            If garrData(1) <> "" Then .cmbFlowName.Text = garrData(1)
            If garrData(2) <> "" Then .cmbFlowStatus.Text = garrData(2)
            .txtFlowProgress.Text = garrData(3)
            .txtFlowDescription.Text = garrData(4)

        End With

    End Sub


#End Region

#Region "cmdOK_Click"

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click


        ' The checks stop at the first empty required field, and a passing check clears any
        ' earlier error mark.
        If cmbFlowGroup.Text = "" Then
            ErrorProvider1.SetError(cmbFlowGroup, "Le groupe de flux est vide !")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbFlowGroup, "")
        End If
        If cmbFlowName.Text = "" Then
            ErrorProvider1.SetError(cmbFlowName, "Le flox n'a pas de nom !")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbFlowName, "")
        End If
        ' The order is group;name;status;progress;description, for example "A;B;Open;50;text".
        gData = cmbFlowGroup.Text & ";"
        gData = gData & cmbFlowName.Text & ";"
        gData = gData & cmbFlowStatus.Text & ";"
        gData = gData & txtFlowProgress.Text & ";"
        gData = gData & txtFlowDescription.Text

        ' Setting DialogResult closes the dialog when it was shown with ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

#Region "cmdCancel_Click"

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region "cmbFlowGroup_SelectedIndexChanged"

    Private Sub cmbFlowGroup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbFlowGroup.SelectedIndexChanged

        ' Add the flow names corresponding to the selected group
        cmbFlowName.Items.Clear()
        If OpenWEBDatabase(gDatabasePresets("Data"), True, False) Then
            ' Quotes in the group are doubled, so R&D's becomes 'R&D''s' in the filter. Rows with
            ' an empty flow name are skipped, and each remaining row adds one entry, repeats
            ' included.
            If gDatabase("Data").GetTableSchema("JALRATEC_WORK_DETAILED", "ZALDEVO_MANGER_FLOW_NAME <> '' AND ZALDEVO_MANGER_FLOW_GROUP = '" & cmbFlowGroup.Text.Replace("'", "''") & "'") Then
                For Each row As DataRow In gDatabase("Data").Tables("JALRATEC_WORK_DETAILED").Rows
                    cmbFlowName.Items.Add(row!ZALDEVO_MANGER_FLOW_NAME & "")
                Next row
            End If
            ' Close the recordset, as we don't need it anymore
            dbCloseHandle("Data.JALRATEC_WORK_DETAILED")
        End If

    End Sub

#End Region

#Region "PictureBoxes - MouseDown"

    Private Sub picFlowGroup_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowGroup.MouseDown
        cmbFlowGroup.Focus()
        ' Focus can select the whole text, so zeroing the selection length leaves only the caret.
        cmbFlowGroup.SelectionLength = 0
        ' The menu opens at the click point, measured from the picture box's top-left corner.
        ContextPopupMenu.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picFlowName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowName.MouseDown
        cmbFlowName.Focus()
        cmbFlowName.SelectionLength = 0
        ContextPopupMenu.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picFlowStatus_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowStatus.MouseDown
        cmbFlowStatus.Focus()
        cmbFlowStatus.SelectionLength = 0
        ContextPopupMenu.Show(CType(sender, Control), e.Location)
    End Sub


    Private Sub picFlowProgress_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowProgress.MouseDown
        txtFlowProgress.Focus()
        ContextPopupMenu.Show(CType(sender, Control), e.Location)

    End Sub

    Private Sub picFlowDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFlowDescription.MouseDown
        txtFlowDescription.Focus()
        ContextPopupMenu.Show(CType(sender, Windows.Forms.Control), e.Location)
    End Sub

#End Region

#End Region

End Class
