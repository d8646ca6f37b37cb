Public Class frmEditFilter

    ''' <summary>
    ''' Cancel sets isCanceled and Ok clears it and sets strData. The dialog is reused through its
    ''' default instance, so closing the window another way keeps the last answer.
    ''' </summary>
    Friend isCanceled As Boolean
    Friend strData As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.isCanceled = True
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Me.isCanceled = False
        Me.strData = txtFilter.Text
        Me.Close()
    End Sub

    Private Sub frmEditFilter_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtFilter.Focus()
        ' Selecting all lets new typing replace a filter already in the box.
        txtFilter.SelectAll()
    End Sub

    Private Sub cmdTestRE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTestRE.Click
        frmTestRE.ShowDialog()
    End Sub
End Class
