' Edits one job-ticket command whose settings live in the shared string array gData, laid out in
' fixed slots. Slot 0 holds the job ticket, slots 1–10 hold five pairs of ticket field and target
' variable to read into, slots 11–20 hold five field/value pairs to write, 21–30 hold five
' name/value pairs to add, and 31–35 hold five names to remove. Load copies the slots into the
' controls and OK copies them back, so both methods must keep the same slot order. The caller
' fills gData before showing the form and checks DialogResult afterwards.
Partial Public Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	Private Sub frmCommandJobTicket_Load(sender As Object, e As EventArgs) Handles MyBase.Load

		'load global variables into combo boxes for datasource
		For Each oVariable In gVariables
			' Each name is wrapped in angle brackets, so a variable named Count appears as
			' "<Count>", the same form the stored read targets are matched against.
			cmbReadVar1.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar2.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar3.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar4.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar5.Items.Add("<" & oVariable.varName & ">")
		Next

		' Shared variables are appended after the global ones, so a name present in both lists is
		' offered twice.
		For Each oVariable In gVariablesShared
			cmbReadVar1.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar2.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar3.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar4.Items.Add("<" & oVariable.varName & ">")
			cmbReadVar5.Items.Add("<" & oVariable.varName & ">")
		Next

		' gData must already hold at least 36 entries (indices 0–35), or these reads throw.
		txtJobticket.Text = gData(0)
		cmbReadTicketVar1.Text = gData(1)
		' A stored target is restored only if it is non-empty and still in the list, so a target
		' naming a variable that no longer exists is not shown.
		If gData(2) <> "" AndAlso cmbReadVar1.Items.Contains(gData(2)) Then cmbReadVar1.Text = gData(2)
		cmbReadJobticketVar2.Text = gData(3)
		If gData(4) <> "" AndAlso cmbReadVar2.Items.Contains(gData(4)) Then cmbReadVar2.Text = gData(4)
		cmbReadJobticketVar3.Text = gData(5)
		If gData(6) <> "" AndAlso cmbReadVar3.Items.Contains(gData(6)) Then cmbReadVar3.Text = gData(6)
		cmbReadJobticketVar4.Text = gData(7)
		If gData(8) <> "" AndAlso cmbReadVar4.Items.Contains(gData(8)) Then cmbReadVar4.Text = gData(8)
		cmbReadJobticketVar5.Text = gData(9)
		If gData(10) <> "" AndAlso cmbReadVar5.Items.Contains(gData(10)) Then cmbReadVar5.Text = gData(10)
		cmbWriteJobticketVar1.Text = gData(11)
		txtWriteValue1.Text = gData(12)
		cmbWriteJobticketVar2.Text = gData(13)
		txtWriteValue2.Text = gData(14)
		cmbWriteJobticketVar3.Text = gData(15)
		txtWriteValue3.Text = gData(16)
		cmbWriteJobticketVar4.Text = gData(17)
		txtWriteValue4.Text = gData(18)
		cmbWriteJobticketVar5.Text = gData(19)
		txtWriteValue5.Text = gData(20)
		txtAddVar1.Text = gData(21)
		txtAddValue1.Text = gData(22)
		txtAddVar2.Text = gData(23)
		txtAddValue2.Text = gData(24)
		txtAddVar3.Text = gData(25)
		txtAddValue3.Text = gData(26)
		txtAddVar4.Text = gData(27)
		txtAddValue4.Text = gData(28)
		txtAddVar5.Text = gData(29)
		txtAddValue5.Text = gData(30)
		cmbRemoveVar1.Text = gData(31)
		cmbRemoveVar2.Text = gData(32)
		cmbRemoveVar3.Text = gData(33)
		cmbRemoveVar4.Text = gData(34)
		cmbRemoveVar5.Text = gData(35)

	End Sub

	Private Sub cmdOk_Click(sender As Object, e As EventArgs) Handles cmdOk.Click

		'validate information
		If txtJobticket.Text = "" Then

			' Exiting without setting DialogResult keeps the dialog open, so the user can correct
			' the entry.
			Me.ErrorProvider1.SetError(txtJobticket, "Jobticket not configured!")
			Exit Sub

		Else
			' Clears any error flagged on an earlier click.
			Me.ErrorProvider1.SetError(txtJobticket, "")

		End If

		' ReDim without Preserve replaces gData with a new 36-slot array, so every slot must be
		' written below.
		ReDim gData(35)
		'save data to global array
		gData(0) = txtJobticket.Text
		gData(1) = cmbReadTicketVar1.Text
		gData(2) = cmbReadVar1.Text
		gData(3) = cmbReadJobticketVar2.Text
		gData(4) = cmbReadVar2.Text
		gData(5) = cmbReadJobticketVar3.Text
		gData(6) = cmbReadVar3.Text
		gData(7) = cmbReadJobticketVar4.Text
		gData(8) = cmbReadVar4.Text
		gData(9) = cmbReadJobticketVar5.Text
		gData(10) = cmbReadVar5.Text
		gData(11) = cmbWriteJobticketVar1.Text
		gData(12) = txtWriteValue1.Text
		gData(13) = cmbWriteJobticketVar2.Text
		gData(14) = txtWriteValue2.Text
		gData(15) = cmbWriteJobticketVar3.Text
		gData(16) = txtWriteValue3.Text
		gData(17) = cmbWriteJobticketVar4.Text
		gData(18) = txtWriteValue4.Text
		gData(19) = cmbWriteJobticketVar5.Text
		gData(20) = txtWriteValue5.Text
		gData(21) = txtAddVar1.Text
		gData(22) = txtAddValue1.Text
		gData(23) = txtAddVar2.Text
		gData(24) = txtAddValue2.Text
		gData(25) = txtAddVar3.Text
		gData(26) = txtAddValue3.Text
		gData(27) = txtAddVar4.Text
		gData(28) = txtAddValue4.Text
		gData(29) = txtAddVar5.Text
		gData(30) = txtAddValue5.Text
		gData(31) = cmbRemoveVar1.Text
		gData(32) = cmbRemoveVar2.Text
		gData(33) = cmbRemoveVar3.Text
		gData(34) = cmbRemoveVar4.Text
		gData(35) = cmbRemoveVar5.Text
		' Setting DialogResult closes the modal dialog and returns OK to the caller.
		Me.DialogResult = Windows.Forms.DialogResult.OK

	End Sub

	Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click

		' gData stays unchanged here, since only OK writes to it.
		Me.DialogResult = Windows.Forms.DialogResult.Cancel

	End Sub

End Class
