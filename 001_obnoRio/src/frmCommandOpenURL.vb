' Dialog for editing one URL that is passed in and out through the shared gData array. Load copies
' gData(0) into the text box. OK rejects an empty entry and writes the text back to gData(0).
' Either button sets DialogResult for the caller to check.
Option Explicit On


Public Class frmCommandOpenURL

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

    Private Sub frmCommandOpenURL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' gData must already hold at least one element when the form loads, or this index
            ' fails.
            Me.txtURL.Text = gData(0)
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        If Me.txtURL.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtURL, "URL not configured!")
            Exit Sub
        Else
            ' An empty message removes the error icon left by an earlier empty attempt.
            Me.ErrorProvider1.SetError(Me.txtURL, "")
        End If

        ' ReDim without Preserve replaces gData with a new two-element array, which discards any
        ' other values the caller stored.
        ReDim gData(1)
        gData(0) = Me.txtURL.Text

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click

        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picComment_MouseDown(ByVal sender As Object, _
                               ByVal e As System.Windows.Forms.MouseEventArgs) _
                              Handles picComment.MouseDown
        Me.txtURL.Focus()
        ' The shared gCMmain menu opens at the click point within the picture box.
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub

End Class
