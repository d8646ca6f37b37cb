''' <summary>
''' Lets the user edit the text of the selected shape node in the main form's workflow diagram. Ok
''' or Ctrl+Enter copies the text box into that node and closes the dialog; Cancel closes it without
''' changes.
''' </summary>
Public Class frmEditCommentBox

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Dim cActualShape As MindFusion.Diagramming.ShapeNode
        ' The first selected item is taken as a ShapeNode, so opening this dialog needs a
        ' selection whose first item is a shape node.
        cActualShape = frmMain.diaWorkflow.Selection.Items(0)
        cActualShape.Text = txtComment.Text
        Me.Close()
    End Sub

    Private Sub frmEditCommentBox_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtComment.Focus()
    End Sub

    Private Sub txtComment_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtComment.KeyDown
        ' Ctrl+Enter repeats the Ok steps as a keyboard shortcut, while plain Enter still goes to
        ' the box.
        If e.Control And e.KeyCode = Keys.Enter Then
            Dim cActualShape As MindFusion.Diagramming.ShapeNode
            cActualShape = frmMain.diaWorkflow.Selection.Items(0)
            cActualShape.Text = txtComment.Text
            e.Handled = True
            Me.Close()
        End If
    End Sub
End Class
