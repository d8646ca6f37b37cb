''' <summary>
''' Asks the user for one line of text (GetUserInput). strData holds the text, iCanceled tells
''' whether the dialog was left with Cancel.
''' </summary>
Public Class frmInput

    Friend strData As String = ""
    Friend iCanceled As Boolean = True

    Private Sub frmInput_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        iCanceled = True
        txtData.Focus()
        txtData.SelectAll()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        strData = txtData.Text
        iCanceled = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        strData = ""
        iCanceled = True
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
