''' <summary>
''' Edits the settings of a create-group command through the shared gData array of seven strings:
''' domain, local-machine flag "1"/"0", OU, group name, scope, type and description. The Load
''' handler fills the controls from gData. The OK handler validates the fields, rebuilds gData in
''' the same order and closes the dialog with OK, so the caller reads gData afterwards. Cancel
''' leaves gData untouched.
''' </summary>
Public Class frmCommandADcreateGroup


    Private Sub frmCommandADcreateGroup_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        With Me
            ' The domain is set first because checking chkLocalMachine below raises
            ' CheckedChanged, which replaces the domain with ".". For example, gData =
            ' {"corp","1",...} ends with "." in the box.
            .txtDomain.Text = gData(0)
            ' An empty flag leaves the check box at its designer state. CInt("0") converts to
            ' False, and any other number converts to True.
            If gData(1) <> "" Then
                .chkLocalMachine.Checked = CInt(gData(1))
            End If

            .txtOU.Text = gData(2)
            .txtGroupName.Text = gData(3)
            ' Any value other than DomainLocal or Universal, including an empty one, selects
            ' Global.
            Select Case gData(4)
                Case "DomainLocal"
                    .optScopeDomainLocal.Checked = True
                Case "Universal"
                    .optScopeUniversal.Checked = True
                Case Else
                    .optScopeGlobal.Checked = True
            End Select

            ' Only "Distribution" is matched, so every other value selects Security.
            Select Case gData(5)
                Case "Distribution"
                    .optTypeDistribution.Checked = True
                Case Else
                    .optTypeSecurity.Checked = True
            End Select

            .txtGroupDescription.Text = gData(6)
        End With
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click

        ' The checks run in the order domain, group name, description, and stop at the first empty
        ' field. The error on each field that passes is cleared, so at most one error marker
        ' shows. OU may be empty.
        If Me.txtDomain.Text = "" Then
            ErrorProvider1.SetError(Me.txtDomain, "Please enter domain name")
            Exit Sub
        Else
            ErrorProvider1.SetError(Me.txtDomain, "")
            If Me.txtGroupName.Text = "" Then
                ErrorProvider1.SetError(Me.txtGroupName, "Please insert a group name")
                Exit Sub
            Else
                ErrorProvider1.SetError(Me.txtGroupName, "")
                If Me.txtGroupDescription.Text = "" Then
                    ErrorProvider1.SetError(Me.txtGroupDescription, "Please insert a group description")
                    Exit Sub
                Else
                    ErrorProvider1.SetError(Me.txtGroupDescription, "")

                    ' ReDim without Preserve replaces gData with seven empty slots (0 to 6) before
                    ' they are refilled.
                    ReDim gData(6)
                    gData(0) = Me.txtDomain.Text
                    If Me.chkLocalMachine.Checked = True Then
                        gData(1) = "1"
                    Else
                        gData(1) = "0"
                    End If
                    gData(2) = Me.txtOU.Text
                    gData(3) = Me.txtGroupName.Text
                    If Me.optScopeDomainLocal.Checked = True Then
                        gData(4) = "DomainLocal"
                    Else
                        If Me.optScopeUniversal.Checked = True Then
                            gData(4) = "Universal"
                        Else
                            gData(4) = "Global"
                        End If
                    End If
                    If Me.optTypeDistribution.Checked = True Then
                        gData(5) = "Distribution"
                    Else
                        gData(5) = "Security"
                    End If
                    gData(6) = Me.txtGroupDescription.Text

                    ' Setting DialogResult closes a dialog shown with ShowDialog and returns OK to
                    ' the caller.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                End If
            End If
        End If

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub picDomain_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picDomain.MouseDown
        ' Focus moves to the matching text box before gCMmain opens at the click point on the
        ' picture box.
        Me.txtDomain.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picGroupName_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picGroupName.MouseDown
        Me.txtGroupName.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOU_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles picOU.MouseDown
        Me.txtOU.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub chkLocalMachine_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkLocalMachine.CheckedChanged
        ' While the box is checked, the domain cannot be edited and holds ".", which passes the
        ' empty check. Unchecking it keeps the ".".
        Me.picDomain.Enabled = Not Me.chkLocalMachine.Checked
        Me.txtDomain.Enabled = Not Me.chkLocalMachine.Checked
        If Me.chkLocalMachine.Checked = True Then
            txtDomain.Text = "."
        End If

    End Sub

    Private Sub picGroupDescription_MouseDown(sender As Object, e As MouseEventArgs) Handles picGroupDescription.MouseDown
        Me.txtGroupDescription.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
