' Dialog that edits one reschedule setting, stored as a one-letter mode code, a comma and a value,
' such as "D,3". On load it reads the shared garrData(0), checks the option that matches the code
' and puts the value in the text box. OK writes the chosen code and the text back into the shared
' gData and closes with OK. Cancel closes without touching gData.
Imports ComponentFactory.Krypton.Toolkit

Public Class frmCommandReschedule
    Dim myPopup As New ContextMenuStrip
    Private Sub frmCommandReschedule_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            ' An empty string leaves the form at its designer defaults.
            If garrData(0) <> "" Then ''' load values to the fields
                Select Case garrData(0).Substring(0, 1)
                    Case "I"
                        Me.optInterval.Checked = True
                    Case "M"
                        Me.optPlusMM.Checked = True
                    Case "H"
                        Me.optPlusHH.Checked = True
                    Case "D"
                        Me.optPlusDD.Checked = True
                    Case "W"
                        Me.optPlusWW.Checked = True
                    Case "N"
                        Me.optPlusMonths.Checked = True
                    Case "T"
                        Me.optTomorrow.Checked = True
                    Case "S"
                        Me.optDate.Checked = True

                    ' Any unrecognised code falls back to the interval option.
                    Case Else
                        Me.optInterval.Checked = True
                End Select
                ' Skips the two-character prefix: for "W,2" it reads from index 2 for 1 character,
                ' giving "2".
                Me.txtValue.Text = garrData(0).Substring(2, garrData(0).Length - 2)
            End If
        End With

        myPopup = ContextPopupMenu() ''' popup menu when text box is right clicked
    End Sub
    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        With Me
            ' An empty value flags the box and returns without setting DialogResult, so the dialog
            ' stays open.
            If txtValue.Text = "" Then
                ErrorProvider1.SetError(Me.txtValue, "Value not configured!")
                Exit Sub
            Else
                ErrorProvider1.SetError(Me.txtValue, "")
            End If
            ' The first checked option in this order chooses the code letter. These letters mirror
            ' the ones decoded on load.
            If optInterval.Checked Then
                gData = "I," & txtValue.Text
            ElseIf optPlusMM.Checked Then
                gData = "M," & txtValue.Text
            ElseIf optPlusHH.Checked Then
                gData = "H," & txtValue.Text
            ElseIf optPlusDD.Checked Then
                gData = "D," & txtValue.Text
            ElseIf optPlusWW.Checked Then
                gData = "W," & txtValue.Text
            ElseIf optPlusMonths.Checked Then
                gData = "N," & txtValue.Text
            ElseIf optTomorrow.Checked Then
                gData = "T," & txtValue.Text
            ElseIf optDate.Checked Then
                gData = "S," & txtValue.Text
            End If
            .DialogResult = Windows.Forms.DialogResult.OK
        End With
    End Sub


    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        With Me
            .DialogResult = Windows.Forms.DialogResult.Cancel
        End With
    End Sub

    Private Sub picValue_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picValue.MouseDown
        txtValue.Focus()
        ' Fires on any mouse button and shows the menu at the click point, relative to the
        ' picture.
        myPopup.Show(sender, e.Location)
    End Sub
End Class
