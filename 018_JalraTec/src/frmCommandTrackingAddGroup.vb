' Shows a group's name and description taken from the shared garrData array and, on OK, requires a
' non-empty name before passing both back to the caller in the shared gData string. The caller
' reads the outcome from DialogResult.
Option Explicit On

Public Class frmCommandTrackingAddGroup

    Private Sub frmCommandTrackingAddGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
Handles MyBase.Load
        Dim i As Integer

        With Me
            ' Assumes garrData holds at least two elements before the form loads, with the name at
            ' index 0 and the description at index 1.
            .txtGroupName.Text = garrData(0)
            .txtGroupDescription.Text = garrData(1)
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
Checking:
        Select Case True
            ' An empty name leaves the dialog open and flags the box instead of returning.
            Case txtGroupName.Text = ""
                ErrorProvider1.SetError(txtGroupName, "Please enter a Group name.")
            Case Else
                ErrorProvider1.SetError(txtGroupName, "")
                ' For example, name "Ops" and description "Night" produce "Ops+Night".
                gData = txtGroupName.Text & "+" 'using the "+" sign as the new delimiter
                gData = gData & txtGroupDescription.Text
                ' Setting DialogResult on a modally shown form closes it and returns OK to the
                ' caller.
                Me.DialogResult = DialogResult.OK
                Exit Sub
        End Select
        Exit Sub
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picGroupName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGroupName.MouseDown
        txtGroupName.Focus()
        ' Opens the shared menu at the click point, relative to whichever picture box was clicked.
        ContextPopupMenu.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picGroupDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGroupDescription.MouseDown
        txtGroupDescription.Focus()
        ContextPopupMenu.Show(CType(sender, Control), e.Location)
    End Sub
End Class
