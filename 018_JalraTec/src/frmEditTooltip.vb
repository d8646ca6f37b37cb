''' <summary>
''' Edits the tooltip of the IconNode in lNode, which must be set before OK is clicked. OK saves the
''' text and marks gDocument changed, while Cancel closes without saving.
''' </summary>
Public Class frmEditTooltip

    Friend lNode As IconNode

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        lNode.ToolTip = txtTooltip.Text
        gDocument.Changed()
        Me.Close()
    End Sub
End Class
