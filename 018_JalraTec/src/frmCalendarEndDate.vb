''' <summary>
''' Dialog for choosing an end date: the picker starts one year from now, ticking the no-end-date
''' box disables the picker, and each button closes the dialog by setting DialogResult.
''' </summary>
Public Class frmCalendarEndDate

    Private Sub frmCalendarEndDate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DateTimePicker1.Value = DateAdd( _
           DateInterval.Year, 1, Now)
    End Sub

    Private Sub chkNoEndDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoEndDate.CheckedChanged
        DateTimePicker1.Enabled = Not chkNoEndDate.Checked
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' On a form shown with ShowDialog, assigning DialogResult closes it and returns this value
        ' to the caller.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
