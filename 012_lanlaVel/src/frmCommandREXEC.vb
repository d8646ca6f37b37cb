''' <summary>
''' Dialog that edits one remote command step held in the global string array gData, using fixed
''' slots 0 to 14. On load it fills the firewall list from the IPWorks FirewallTypes values and both
''' output lists from the private and shared variables, then copies each stored slot into its
''' control. OK validates the required fields and rebuilds gData from the controls before closing;
''' Cancel leaves gData untouched. Each small picture next to a field focuses that field and opens
''' the shared context menu gCMmain at the click point.
''' </summary>
Public Class frmCommandREXEC
    Private Sub frmCommandREXEC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' Lists are cleared before filling so the form never shows duplicate entries, and
            ' fwNone is the default until gData(8) overrides it.
            .cmbFirewall.Items.Clear()
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwNone.ToString)
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwSOCKS4.ToString)
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwSOCKS5.ToString)
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwTunnel.ToString)
            .cmbFirewall.Text = nsoftware.IPWorks.FirewallTypes.fwNone.ToString
            .cmbStdOut.Items.Clear()
            .cmbStdErr.Items.Clear()

            ' Both lists get the same entries, private variables first and then shared ones, as
            ' "%name%": the daemon drops the first and last character of the name it is handed.
            ' gData(5) and gData(6) are matched against this text on reopening.
            If Not gVariables Is Nothing Then
                For Each kvar As clsVariable In gVariables
                    .cmbStdOut.Items.Add("%" & kvar.varName & "%")
                    .cmbStdErr.Items.Add("%" & kvar.varName & "%")
                Next
            End If
            If Not gVariablesShared Is Nothing Then
                For Each kvar As clsVariable In gVariablesShared
                    .cmbStdOut.Items.Add("%" & kvar.varName & "%")
                    .cmbStdErr.Items.Add("%" & kvar.varName & "%")
                Next
            End If
            ' gData must already hold at least 15 slots here, otherwise indexing fails;
            ' cmdOk_Click's ReDim gives it exactly that shape.
            .txtHostname.Text = gData(0)
            ' An empty stored timeout keeps whatever the designer put in the box.
            If gData(1) <> "" Then .txtTimeout.Text = gData(1)

            .txtUsername.Text = gData(2)
            ' Replace removes every occurrence of PWIDENT, not only the trailing one that
            ' cmdOk_Click appends.
            .txtPassword.Text = Replace(gData(3), PWIDENT, "")
            .txtCommand.Text = gData(4)
            If gData(5) <> "" Then
                ' A stored variable that no longer exists is skipped, leaving the list unselected;
                ' if the matching save box is checked, OK then refuses to close until one is
                ' picked.
                If .cmbStdOut.Items.Contains(gData(5)) Then .cmbStdOut.Text = gData(5)
            End If
            If gData(6) <> "" Then
                If .cmbStdErr.Items.Contains(gData(6)) Then .cmbStdErr.Text = gData(6)
            End If
            If gData(7) <> "" Then
                ' Slots 7, 13 and 14 hold "1" or "0", and the implicit string-to-Boolean
                ' conversion turns them into True and False.
                .chkFirewallAutodetect.Checked = gData(7)
            End If
            If gData(8) <> "" Then .cmbFirewall.Text = gData(8)
            .txtFWhostname.Text = gData(9)
            If gData(10) <> "" Then .txtFWport.Text = gData(10)
            .txtFWusername.Text = gData(11)
            .txtFWpassword.Text = Replace(gData(12), PWIDENT, "")
            ' Changing Checked raises CheckedChanged, which enables or disables the matching
            ' output list.
            If gData(13) <> "" Then .chkSaveStdOut.Checked = gData(13)
            If gData(14) <> "" Then .chkSaveStdErr.Checked = gData(14)
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Checks run in order and stop at the first failure without setting DialogResult, so the
        ' dialog stays open with that field flagged.
        If txtHostname.Text = "" Then ErrorProvider1.SetError(txtHostname, "Field cannot be blank") : Exit Sub
        ErrorProvider1.SetError(txtHostname, "")
        If txtTimeout.Text = "" Then ErrorProvider1.SetError(txtTimeout, "Field cannot be blank") : Exit Sub
        ErrorProvider1.SetError(txtTimeout, "")
        ' A list only counts as filled when an entry is selected, so an output target is needed
        ' only when its save box is ticked.
        If chkSaveStdOut.Checked And cmbStdOut.SelectedItem Is Nothing Then ErrorProvider1.SetError(cmbStdOut, "Field cannot be blank") : Exit Sub
        ErrorProvider1.SetError(cmbStdOut, "")
        If chkSaveStdErr.Checked And cmbStdErr.SelectedItem Is Nothing Then ErrorProvider1.SetError(cmbStdErr, "Field cannot be blank") : Exit Sub
        ErrorProvider1.SetError(cmbStdErr, "")
        ' ReDim discards the old array and creates slots 0 to 14, so the index layout below must
        ' match the one read in the Load handler.
        ReDim gData(14)
        gData(0) = txtHostname.Text
        gData(1) = txtTimeout.Text
        gData(2) = txtUsername.Text
        ' Both stored passwords end with PWIDENT, which the daemon strips.
        gData(3) = txtPassword.Text & PWIDENT
        gData(4) = txtCommand.Text
        ' The list text is kept even when saving is off, so the choice comes back on reopening.
        gData(5) = cmbStdOut.Text
        gData(6) = cmbStdErr.Text
        ' Booleans are stored as "1" or "0" so the Load handler can convert them back.
        If chkFirewallAutodetect.Checked Then gData(7) = "1" Else gData(7) = "0"
        gData(8) = cmbFirewall.Text
        gData(9) = txtFWhostname.Text
        gData(10) = txtFWport.Text
        gData(11) = txtFWusername.Text
        gData(12) = txtFWpassword.Text & PWIDENT
        If chkSaveStdOut.Checked Then gData(13) = "1" Else gData(13) = "0"
        If chkSaveStdErr.Checked Then gData(14) = "1" Else gData(14) = "0"
        ' Setting DialogResult closes the dialog and returns OK to the caller, which then reads
        ' the new gData.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' gData is not touched, so the caller still has the values from before the dialog opened.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub picCommand_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCommand.MouseDown
        ' The field gets focus first, so it is the active control while gCMmain is open; the other
        ' picture handlers below repeat this for their own fields.
        txtCommand.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picFWhostname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFWhostname.MouseDown
        Me.txtFWhostname.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picFWpassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFWpassword.MouseDown
        Me.txtFWpassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picFWport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFWport.MouseDown
        Me.txtFWport.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picFWusername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picFWusername.MouseDown
        Me.txtFWusername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picHostname_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picHostname.MouseDown
        Me.txtHostname.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picPassword.MouseDown
        Me.txtPassword.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        Me.txtTimeout.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown
        Me.txtUsername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub chkSaveStdOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveStdOut.CheckedChanged
        ' An output list can only be chosen while its save box is ticked.
        Me.cmbStdOut.Enabled = chkSaveStdOut.Checked
    End Sub

    Private Sub chkSaveStdErr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveStdErr.CheckedChanged
        Me.cmbStdErr.Enabled = chkSaveStdErr.Checked
    End Sub


End Class
