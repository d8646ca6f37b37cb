''' <summary>
''' Dialog choosing whether a daemon restart targets this instance or another numbered daemon. Load
''' lists the daemon numbers except dInstance and restores an earlier choice from garrData: element
''' 0 equal to "other" picks the other-daemon option, and element 1 preselects a listed number. With
''' one daemon, only this instance is offered. OK stores the choice in gData as "this]|[" or as
''' "other]|[" followed by the chosen number.
''' </summary>
Public Class frmCommandRestartDaemon

    Private Sub frmCommandRestartDaemon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            Dim n As Integer
            If gInfo.NumDaemons > 1 Then
                .cmbDaemons.Items.Clear()
                n = 0
                For n = 1 To gInfo.NumDaemons
                    ' With NumDaemons 3 and dInstance 2, the list holds "1" and "3".
                    If n <> CInt(dInstance) Then .cmbDaemons.Items.Add(n.ToString)
                Next
                cmbDaemons.SelectedIndex = 0
                Select Case garrData(0)
                    Case "other"
                        ' Checking an option runs its CheckedChanged handler, which enables or
                        ' disables the number list to match.
                        optOtherDaemon.Checked = True
                    Case Else
                        optThisDaemon.Checked = True
                End Select
                If Not garrData(1) = "" Then
                    If cmbDaemons.Items.Contains(garrData(1)) Then
                        cmbDaemons.Text = garrData(1)
                    End If
                End If
            Else
                optThisDaemon.Checked = True
                optOtherDaemon.Enabled = False
                cmbDaemons.Enabled = False
            End If
        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If optThisDaemon.Checked Then
            gData = "this]|["
        Else
            gData = "other]|[" & cmbDaemons.Text
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub optOtherDaemon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOtherDaemon.CheckedChanged
        cmbDaemons.Enabled = True
    End Sub

    Private Sub optThisDaemon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optThisDaemon.CheckedChanged
        cmbDaemons.Enabled = False
    End Sub
End Class
