''' <summary>
''' Lets the user edit the label of the node in lNode, which must be set before the form is shown.
''' On show, the editable text comes from the node's Ident or Label; a leading "(" marks the node
''' disabled, and a "#ID: " prefix is removed. That text is kept in orgLabel. DoOK, reached by OK,
''' Enter or Clear, rebuilds the label only if the text differs from orgLabel, then marks the
''' document changed and closes with OK.
''' </summary>
Public Class frmRenameCommand

	Friend lNode
	Dim cLabel As String
	Dim orgLabel As String
	Dim bEnabled As Boolean

	Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
		DialogResult = Windows.Forms.DialogResult.Cancel
	End Sub

	Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
		Call DoOK()
	End Sub

	Private Sub DoOK()
		Dim l As String

		l = txtLabel.Text

		If Not l = orgLabel Then

			' An empty entry falls back to the node's Ident instead of a numbered label.
			If l = "" Then
				lNode.Label = lNode.Ident
			Else
				lNode.Label = "#" & lNode.ID & ": " & l
			End If

			If gShowIdent Then
				If lNode.IdentIndex <> -1 Then
					lNode.Label &= " " & lNode.IdentIndex.ToString()
				End If
			End If

			' Restores the disabled marker that was detected when the form was shown.
			If Not bEnabled Then
				lNode.Label = "(-) " & lNode.Label
			End If

		End If

		' Runs even when the text is unchanged, so confirming always marks the document changed.
		gDocument.Changed()
		Me.DialogResult = DialogResult.OK

	End Sub

	Private Sub frmRenameCommand_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		Dim i As Integer

		bEnabled = True

		If gShowIdent Then
			cLabel = ""
			If lNode.Ident <> "" Then
				If TypeOf lNode Is IconNodeTrigger Then
					cLabel = lNode.Ident
				Else
					' Keeps every comma-separated part except the last, so "a,b,c" becomes "a,b".
					For i = 0 To lNode.Ident.Split(",").Length - 2
						cLabel = cLabel & (lNode.Ident.Split(",")(i) & ",")
					Next
					If cLabel.Length > 0 Then
						cLabel = cLabel.Substring(0, cLabel.Length - 1)
					End If
				End If
			End If
		Else
			cLabel = lNode.Label
		End If

		If Not cLabel = "" Then
			If cLabel.Substring(0, 1) = "(" Then
				bEnabled = False
				If cLabel.Length > 0 Then
					cLabel = cLabel.Substring(1, cLabel.Length - 1)
				End If
			End If
		End If

		If cLabel.Contains("#" & lNode.ID & ": ") Then
			cLabel = cLabel.Substring(cLabel.IndexOf("#" & lNode.ID & ": ") + ("#" & lNode.ID & ": ").Length)
		End If
		orgLabel = cLabel

		txtLabel.Text = cLabel
		txtLabel.SelectAll()
		txtLabel.Focus()

	End Sub

	Private Sub txtLabel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLabel.KeyDown
		If e.KeyCode = Keys.Enter Then
			e.Handled = True
			Call DoOK()
		ElseIf e.KeyCode = Keys.Escape Then
			e.Handled = True
			DialogResult = Windows.Forms.DialogResult.Cancel
		End If
	End Sub

	Private Sub cmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClear.Click
		txtLabel.Text = ""
		Call DoOK()
	End Sub
End Class
