' Collects the settings for a syslog trigger and, on OK, packs them into the public setupData
' string as tilde-separated fields. Cancel returns Abort without touching setupData. The
' receive-all check box disables the source inputs. Each picture box focuses its text box before
' showing the shared popup menu, and Reset clears every combo box selection.
Imports System.Windows.Forms
Imports ComponentFactory.Krypton.Toolkit
Public Class frmTriggerSyslog

    ''' <summary>
    ''' Assigned only in cmdOk_Click, after the input check passes.
    ''' </summary>
    Public setupData As String

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' A source is required unless receive-all is checked. On failure DialogResult is not set,
        ' so the dialog stays open.
        If chkReceiveAll.Checked = False And txtSource.Text = "" Then
            MessageBox.Show("Please enter a source/hostname or select the receive from all sources check box", "Invalid input", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            setupData = ""
            ' The first field holds a marker string when receiving from all sources and is empty
            ' otherwise, so the source text always lands in the second field.
            If chkReceiveAll.Checked Then
                setupData = setupData & "~^5s"
            Else
                setupData = setupData & "~"
            End If
            ' Sixteen positional fields result. With receive-all off and every input blank, the
            ' string is fifteen tildes.
            setupData = setupData & txtSource.Text & "~"
            setupData = setupData & txtFacility.Text & "~"
            setupData = setupData & txtSeverity.Text & "~"
            setupData = setupData & txtMessage.Text & "~"
            setupData = setupData & cmbSource.Text & "~"
            setupData = setupData & cmbHostname.Text & "~"
            setupData = setupData & cmbMessage.Text & "~"
            setupData = setupData & cmbFacility.Text & "~"
            setupData = setupData & cmbSeverity.Text & "~"
            setupData = setupData & cmbTimestamp.Text & "~"
            ' This deliberately empty twelfth field keeps the four code fields at positions 13 to
            ' 16.
            setupData = setupData & "~"
            setupData = setupData & txtFacilityCode.Text & "~"
            setupData = setupData & txtSeverityCode.Text & "~"
            setupData = setupData & cmbFacilityCode.Text & "~"
            setupData = setupData & cmbSeverityCode.Text
            ' Setting DialogResult closes a modally shown form and reports OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If


    End Sub


    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Abort

    End Sub

    Private Sub chkReceiveAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReceiveAll.CheckedChanged

        ' Disabling picSource as well stops its MouseDown handler from focusing the disabled
        ' source box.
        picSource.Enabled = Not chkReceiveAll.Checked
        txtSource.Enabled = Not chkReceiveAll.Checked
    End Sub

    Private Sub picFacility_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFacility.MouseDown
        ' Focus moves to the matching text box before the shared menu opens at the click point.
        txtFacility.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picMessage_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMessage.MouseDown
        txtMessage.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picSeverity_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSeverity.MouseDown
        txtSeverity.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picSource_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSource.MouseDown
        txtSource.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picFacilityCode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFacilityCode.MouseDown
        txtFacilityCode.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub picSeverityCode_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSeverityCode.MouseDown
        txtSeverityCode.Focus()
        ManagerContextPopupMenu.Show(sender, e.Location)
    End Sub

    Private Sub cmdReset_Click(sender As System.Object, e As System.EventArgs) Handles cmdReset.Click

        ' Only combo selections are cleared; the text boxes and the check box keep their values.
        cmbFacility.SelectedItem = Nothing
        cmbFacilityCode.SelectedItem = Nothing
        cmbHostname.SelectedItem = Nothing
        cmbMessage.SelectedItem = Nothing
        cmbSeverity.SelectedItem = Nothing
        cmbSeverityCode.SelectedItem = Nothing
        cmbSource.SelectedItem = Nothing
        cmbTimestamp.SelectedItem = Nothing

    End Sub

End Class
