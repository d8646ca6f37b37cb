''' <summary>
''' Edits the settings of a remote shell command step in a modal dialog, using the shared array
''' gData as both input and output. Load fills the firewall list with the enum names and the
''' StdOut/StdErr lists with the local and then the shared variables, and only then copies gData
''' slots 0 to 14 into the controls. OK checks the required fields, rebuilds gData from the controls
''' and returns DialogResult OK. Cancel returns without touching gData. Each icon's MouseDown
''' handler focuses its field and opens the shared context menu gCMmain.
''' </summary>
Public Class frmCommandRSH
    Private Sub frmCommandRSH_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            .cmbFirewall.Items.Clear()
            ' The enum names become the list text, and that same text is saved in gData(8) and
            ' restored into the list by Load.
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwNone.ToString)
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwSOCKS4.ToString)
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwSOCKS5.ToString)
            .cmbFirewall.Items.Add(nsoftware.IPWorks.FirewallTypes.fwTunnel.ToString)
            .cmbFirewall.Text = nsoftware.IPWorks.FirewallTypes.fwNone.ToString

            .cmbStdOut.Items.Clear()
            .cmbStdErr.Items.Clear()
            ' Each entry's text is also the value saved in gData(5) or gData(6), so the "%name%"
            ' format must match what Load looks up; the daemon drops its first and last character.
            If Not gVariables Is Nothing Then
                ' Local variables are added before shared ones, so a name that is in both lists
                ' appears twice in each combo.
                For Each VarTmp As clsVariable In gVariables
                    .cmbStdOut.Items.Add("%" & VarTmp.varName & "%")
                    .cmbStdErr.Items.Add("%" & VarTmp.varName & "%")
                Next
            End If
            If Not gVariablesShared Is Nothing Then
                For Each VarTmp As clsVariable In gVariablesShared
                    .cmbStdOut.Items.Add("%" & VarTmp.varName & "%")
                    .cmbStdErr.Items.Add("%" & VarTmp.varName & "%")
                Next
            End If

            'General
            .txtHostname.Text = gData(0)
            ' The timeout is written only when one was stored, so an empty slot keeps the designer
            ' default in the box.
            If gData(1) <> "" Then .txtTimeout.Text = gData(1)

            'Authentication
            .txtUsername.Text = gData(2)

            'Command
            .txtCommand.Text = gData(4)
            If gData(5) <> "" Then
                ' A stored variable that is no longer listed leaves the combo blank. If saving is
                ' checked, OK then refuses to close until a variable is chosen.
                If .cmbStdOut.Items.Contains(gData(5)) Then
                    .cmbStdOut.Text = gData(5)
                End If
            End If
            If gData(6) <> "" Then
                If .cmbStdErr.Items.Contains(gData(6)) Then
                    .cmbStdErr.Text = gData(6)
                End If
            End If

            'Firewall
            If gData(7) <> "" Then .chkFirewallAutodetect.Checked = gData(7)
            If gData(8) <> "" Then .cmbFirewall.Text = gData(8)

            .txtFWhostname.Text = gData(9)
            If gData(10) <> "" Then .txtFWport.Text = gData(10)

            .txtFWusername.Text = gData(11)
            .txtFWpassword.Text = gData(12)

            'Preferences
            If gData(13) <> "" Then
                .chkSaveStdOut.Checked = gData(13)
            End If
            If gData(14) <> "" Then
                .chkSaveStdErr.Checked = gData(14)
            End If
        End With
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The checks run in order and stop at the first failure, and each field that passes has
        ' its error cleared. gData is not touched until every check has passed.
        If Me.txtHostname.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtHostname, "Hostname is required")
            Exit Sub
        End If
        Me.ErrorProvider1.SetError(Me.txtHostname, "")

        If Me.txtTimeout.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtTimeout, "Timeout is required")
            Exit Sub
        End If
        Me.ErrorProvider1.SetError(Me.txtTimeout, "")

        ' SelectedItem is Nothing when the combo text matches no list entry, so typed or stale
        ' text fails here.
        If Me.chkSaveStdOut.Checked And Me.cmbStdOut.SelectedItem Is Nothing Then
            Me.ErrorProvider1.SetError(Me.cmbStdOut, "Select a variable for StdOut")
            Exit Sub
        End If
        Me.ErrorProvider1.SetError(Me.cmbStdOut, "")

        If Me.chkSaveStdErr.Checked And Me.cmbStdErr.SelectedItem Is Nothing Then
            Me.ErrorProvider1.SetError(Me.cmbStdErr, "Select a variable for StdErr")
            Exit Sub
        End If
        Me.ErrorProvider1.SetError(Me.cmbStdErr, "")

        ' ReDim without Preserve discards the old contents and makes fifteen slots, indices 0 to
        ' 14. Every slot is rewritten below, so Load finds the layout it expects.
        ReDim gData(14)

        'General
        gData(0) = Me.txtHostname.Text
        gData(1) = Me.txtTimeout.Text

        'Authentication
        gData(2) = Me.txtUsername.Text
        gData(3) = ""

        'Command
        gData(4) = Me.txtCommand.Text
        ' The text is saved even when the matching Save box is unchecked, and Load restores it
        ' only if that entry still exists.
        gData(5) = Me.cmbStdOut.Text
        gData(6) = Me.cmbStdErr.Text

        'Firewall
        If Me.chkFirewallAutodetect.Checked = True Then
            gData(7) = True
        Else
            gData(7) = False
        End If
        gData(8) = Me.cmbFirewall.Text
        gData(9) = Me.txtFWhostname.Text
        gData(10) = Me.txtFWport.Text
        gData(11) = Me.txtFWusername.Text
        ' Concatenating with an empty string stores "" rather than Nothing if the text is Nothing.
        gData(12) = Me.txtFWpassword.Text & ""

        'Preferences
        If Me.chkSaveStdOut.Checked = True Then
            gData(13) = True
        Else
            gData(13) = False
        End If

        If Me.chkSaveStdErr.Checked = True Then
            gData(14) = True
        Else
            gData(14) = False
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Focusing the field first means that field holds the input focus while the shared menu is
    ''' open. The menu opens at the click point relative to the clicked icon.
    ''' </summary>
    Private Sub picCommand_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picCommand.MouseDown
        Me.txtCommand.Focus()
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

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        Me.txtTimeout.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picUsername_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picUsername.MouseDown
        Me.txtUsername.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    ''' <summary>
    ''' The variable list can be used only while its Save box is checked, which keeps it in step
    ''' with the OK validation.
    ''' </summary>
    Private Sub chkSaveStdOut_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveStdOut.CheckedChanged
        Me.cmbStdOut.Enabled = Me.chkSaveStdOut.Checked
    End Sub

    Private Sub chkSaveStdErr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveStdErr.CheckedChanged
        Me.cmbStdErr.Enabled = Me.chkSaveStdErr.Checked
    End Sub
End Class
