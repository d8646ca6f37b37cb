Public Class frmEditFilter

    ''' <summary>
    ''' Only Cancel sets isCanceled, and only Ok sets strData, so closing the window another way
    ''' leaves isCanceled False.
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
