Public Class frmCommandSleep

    ' Milliseconds per unit, in the order of cmbUnit's items. RunSleep sleeps gData(0) x gData(1) ms.
    Private ReadOnly lUnits() As String = {"1", "1000", "60000", "3600000"}

    ''' <summary>
    ''' gData holds two slots: 0 the time, 1 the milliseconds per unit. An unknown unit shows as
    ''' seconds.
    ''' </summary>
    Private Sub frmCommandSleep_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.txtSleep.Text = gData(0)
        Dim iUnit As Integer = Array.IndexOf(lUnits, gData(1))
        If iUnit < 0 Then iUnit = 1
        Me.cmbUnit.SelectedIndex = iUnit
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        If Not IsNumeric(Me.txtSleep.Text) Then
            Me.ErrorProvider1.SetError(Me.txtSleep, "Time not configured!")
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(Me.txtSleep, "")
        End If

        ReDim gData(1)
        gData(0) = Me.txtSleep.Text
        gData(1) = lUnits(Me.cmbUnit.SelectedIndex)

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picSleep_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSleep.MouseDown
        Me.txtSleep.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub

End Class
