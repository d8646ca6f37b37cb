''' <summary>
''' Built-in command CollectErrors: START, STOP or CLEAR the daemon's error list, or EXPORT it to
''' a file (fields joined by the separator, optionally clearing it afterwards).
''' gData = action]|[file]|[clear "1"/"0"]|[separator, read by the daemon as Data(1..4).
''' </summary>
Public Class frmCommandCollectErrors

    Private Sub frmCommandCollectErrors_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Select Case garrData(0)
            Case "STOP"
                optStop.Checked = True
            Case "CLEAR"
                optClear.Checked = True
            Case "EXPORT"
                optExport.Checked = True
            Case Else
                optStart.Checked = True
        End Select
        txtExportFile.Text = garrData(1)
        chkClearAfterExport.Checked = (garrData(2) = "1")
        txtSeparator.Text = IIf(garrData(3) = "", ";", garrData(3))
        optExport_CheckedChanged(Nothing, Nothing)
    End Sub

    Private Sub optExport_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optExport.CheckedChanged
        txtExportFile.Enabled = optExport.Checked
        cmdBrowse.Enabled = optExport.Checked
        chkClearAfterExport.Enabled = optExport.Checked
        txtSeparator.Enabled = optExport.Checked
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBrowse.Click
        Dim dlg As New SaveFileDialog
        dlg.FileName = txtExportFile.Text
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then txtExportFile.Text = dlg.FileName
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        If optExport.Checked And txtExportFile.Text = "" Then
            MessageBox.Show("Please enter the file to export the errors to!", "CollectErrors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If optStop.Checked Then
            gData = "STOP"
        ElseIf optClear.Checked Then
            gData = "CLEAR"
        ElseIf optExport.Checked Then
            gData = "EXPORT"
        Else
            gData = "START"
        End If
        gData = gData & "]|[" & txtExportFile.Text & "]|[" & IIf(chkClearAfterExport.Checked, "1", "0") & "]|[" & txtSeparator.Text
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
