''' <summary>
''' Modal dialog that collects a name: the box starts empty and gets focus once shown, and setting
''' DialogResult closes it with OK or Cancel.
''' </summary>
Public Class frmPresetDatabaseAdd

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub


    Private Sub frmPresetDatabaseAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtName.Text = ""
    End Sub

    Private Sub frmPresetDatabaseAdd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' Focus is set here rather than in Load because controls cannot take focus before the form
        ' is visible.
        txtName.Focus()

    End Sub

    Private Sub txtName_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtName.KeyPress
        ' Code 13 is Enter, which submits like the OK button; marking it handled keeps the
        ' keystroke out of the text box.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub
End Class
