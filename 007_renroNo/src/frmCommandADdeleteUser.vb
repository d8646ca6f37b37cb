' Collects a domain, or the local machine name, and a logon name, passing them in and out through
' the shared gData array. Load fills the controls from gData; Ok validates them, rewrites gData
' and closes with OK; Cancel closes and leaves gData as it was. The local-machine checkbox locks
' the domain field to gMachineName.
Option Strict On
Option Explicit On
Friend Class frmCommandADdeleteUser

    Private Sub frmCommandADdeleteUser_Load(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles MyBase.Load

        With Me
            ' gData must already hold at least four entries, since indexes 0, 1 and 3 are read.
            .txtDomain.Text = gData(0)
            ' Setting Checked here raises CheckedChanged, which overwrites the domain just loaded
            ' with gMachineName. gData(1) holds "True" or "False", as Ok writes it.
            If gData(1) <> vbNullString Then .chkLocalMachine.Checked = CBool(gData(1))
            .txtLogonName.Text = gData(3)
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmdOk.Click

        ' The domain is required only when the checkbox is clear; when it is checked,
        ' CheckedChanged has already filled it.
        If Me.chkLocalMachine.Checked = False Then
            If Me.txtDomain.Text = vbNullString Then
                Me.ErrorProvider1.SetError(Me.txtDomain, "Insert Domain")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(Me.txtDomain, vbNullString)
            End If

        End If


        If Me.txtLogonName.Text = vbNullString Then
            Me.ErrorProvider1.SetError(Me.txtLogonName, "Insert Login Name")
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(Me.txtLogonName, vbNullString)
        End If

        ' ReDim without Preserve drops the old contents, leaving the layout domain,
        ' "True"/"False", empty, logon name.
        ReDim gData(3)
        gData(0) = Me.txtDomain.Text
        If Me.chkLocalMachine.Checked = True Then
            gData(1) = CStr(True)
        Else
            gData(1) = CStr(False)
        End If
        gData(2) = vbNullString
        gData(3) = Me.txtLogonName.Text

        ' After a failed check, Exit Sub leaves the dialog open with the ErrorProvider message
        ' shown.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
    Private Sub chkLocalMachine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLocalMachine.CheckedChanged
        ' Disabling picDomain also blocks its context menu while the domain field is locked.
        Me.picDomain.Enabled = Not Me.chkLocalMachine.Checked
        Me.txtDomain.Enabled = Not Me.chkLocalMachine.Checked
        If Me.chkLocalMachine.Checked = True Then
            Me.txtDomain.Text = gMachineName
        End If
    End Sub

#Region "Right Click"
    ''' <summary>
    ''' Each picture box focuses its own text box, then opens the shared gCMmain menu at the click
    ''' point relative to itself.
    ''' </summary>
    Private Sub picDomain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDomain.MouseDown
        Me.txtDomain.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
    Private Sub picLogonName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picLogonName.MouseDown
        Me.txtLogonName.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub
#End Region


End Class
