''' <summary>
''' Edits one service-control step stored in the shared gData array. Load fills the variable combo
''' with ${var:...} and ${session:...} entries from gVariables and gVariablesShared, then copies
''' gData(0..5) into the controls. OK writes a new six-slot gData back, but only once the computer
''' name and the service name are both non-empty; Cancel leaves gData untouched. Slots 2 and 4 hold
''' "1" or "0" for the two checkboxes, slot 3 holds the action word and slot 5 holds the chosen
''' variable text.
''' </summary>
Public Class frmCommandServicesControl

    Private Sub frmCommandServicesControl_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        With Me
            .cmbVarname.Items.Clear()

            If Not gVariables Is Nothing Then
                Dim leVariable As Object
                For Each leVariable In gVariables
                    .cmbVarname.Items.Add("${var:" & leVariable.Navn & "}")
                Next
            End If

            If Not gVariablesShared Is Nothing Then
                Dim leVariable As Object
                For Each leVariable In gVariablesShared
                    .cmbVarname.Items.Add("${session:" & leVariable.Navn & "}")
                Next
            End If

            ' gData must already hold at least six entries, and the combo has to be filled first
            ' so the slot-5 lookup below can find the saved entry.
            .txtComputername.Text = gData(0)
            .txtServiceName.Text = gData(1)
            ' CInt turns "1" into True and "0" into False; an empty slot keeps the checkbox as it
            ' was.
            If gData(2) <> "" Then .chkEnable1.Checked = CInt(gData(2))
            If gData(3) = "Pause" Then
                .optPause.Checked = True
            ElseIf gData(3) = "Start" Then
                .optStart.Checked = True
            ElseIf gData(3) = "Restart" Then
                .optRestart.Checked = True
            Else
                .optStop.Checked = True
            End If
            If gData(4) <> "" Then .chkEnable2.Checked = CInt(gData(4))
            If gData(5) <> "" Then
                ' A saved entry that matches no listed variable is not shown in the combo.
                If .cmbVarname.Items.Contains(gData(5)) Then .cmbVarname.Text = gData(5)
            End If
        End With
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        With Me
            If .txtComputername.Text = "" Then
                .ErrorProvider1.SetError(.txtComputername, "Du må skrive inn en datamaskin.")
                Exit Sub
            End If
            .ErrorProvider1.SetError(.txtComputername, "")

            If .txtServiceName.Text = "" Then
                .ErrorProvider1.SetError(.txtServiceName, "Du må skrive inn et tjeneste.")
                Exit Sub
            End If
            .ErrorProvider1.SetError(.txtServiceName, "")

            ' New String(5) makes six slots, indices 0 to 5.
            gData = New String(5) {}
            gData(0) = .txtComputername.Text
            gData(1) = .txtServiceName.Text
            If .chkEnable1.Checked = True Then gData(2) = "1" Else gData(2) = "0"
            If .optStop.Checked = True Then gData(3) = "Stopp" Else If .optStart.Checked = True Then gData(3) = "Start" Else If .optRestart.Checked = True Then gData(3) = "Restart" Else gData(3) = "Pause"
            If .chkEnable2.Checked = True Then gData(4) = "1" Else gData(4) = "0"
            gData(5) = .cmbVarname.Text

            ' The early exits above keep the form open until both names are filled in.
            .DialogResult = Windows.Forms.DialogResult.OK
        End With
    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub chkEnable1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEnable1.CheckedChanged
        Me.navControl.Enabled = Me.chkEnable1.Checked
    End Sub

    Private Sub chkEnable2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkEnable2.CheckedChanged
        Me.navStatus.Enabled = Me.chkEnable2.Checked
    End Sub

    Private Sub picComputername_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picComputername.MouseDown
        Me.txtComputername.Focus()
        ' The text box gets focus before gCMmain opens at the click point, which is relative to
        ' the picture box.
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picServiceName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles picServiceName.MouseDown
        Me.txtServiceName.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub
End Class
