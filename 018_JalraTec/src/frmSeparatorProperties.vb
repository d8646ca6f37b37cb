''' <summary>
''' Dialog that edits a separator's name and description; the caller reads strName, strDescription
''' and iCanceled after it closes. Each showing first resets iCanceled to True, and only OK or Enter
''' in either text box clears it and copies both text boxes into the fields.
''' </summary>
Public Class frmSeparatorProperties

    ''' <summary>
    ''' These are only filled on OK or Enter; closing from the title bar leaves iCanceled True.
    ''' </summary>
    Friend strName As String
    Friend strDescription As String
    Friend iCanceled As Boolean

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        iCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        iCanceled = False
        strName = txtData.Text
        strDescription = txtDescription.Text
        Me.Close()
    End Sub

    Private Sub txtData_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtData.GotFocus
        ' Selecting the existing text lets typing replace a prefilled name outright.
        txtData.SelectAll()
    End Sub

    Private Sub txtData_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtData.KeyPress

        ' Enter arrives as character 13, which equals Keys.Enter; marking it Handled keeps the key
        ' from reaching the text box.
        If Asc(e.KeyChar) = Keys.Enter Then
            iCanceled = False
            strName = txtData.Text
            strDescription = txtDescription.Text
            e.Handled = True
            Me.Close()
        End If

    End Sub

    Private Sub frmSeparatorProperties_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Resetting here on every showing makes a reused form start out canceled.
        iCanceled = True
        txtData.Focus()
    End Sub

    Private Sub txtDescription_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDescription.KeyPress
        ' Same commit as OK, so Enter accepts from either box.
        If Asc(e.KeyChar) = Keys.Enter Then
            iCanceled = False
            strName = txtData.Text
            strDescription = txtDescription.Text
            e.Handled = True
            Me.Close()
        End If
    End Sub

End Class
