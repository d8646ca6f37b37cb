' Part of the job-ticket form that keeps the Add and Remove variable tabs, the interactive
' variable editor and the read-variable picker buttons in step with what the user types or
' selects. Each Add and Remove slot pairs an input with a page whose caption gets a tick when that
' input holds text, and each clear button empties the input, so the caption handlers reset the
' page title. The interactive buttons pass the job ticket path in txtJobTicket.Text and the chosen
' variable name to the ticket helpers. After every write they call ImportVarNames again so the
' variable lists match the file.
Imports MindFusion.Diagramming
Imports MindFusion.Diagramming.Export
Imports MindFusion.Common
Imports ComponentFactory.Krypton.Toolkit
Imports ComponentFactory.Krypton.Navigator
Imports System.Management
Imports ExportDLL
Imports System.Data.OleDb
Imports JalraTec.JiraConnectorNS
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.Drawing.Drawing2D

Partial Public Class frmCommandJobTicket
    Inherits KryptonForm

    ''' <summary>
    ''' The caption tracks only the variable name box, not its value box, so a slot with a value but
    ''' no name still shows no tick.
    ''' </summary>
    Private Sub txtAddVar1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddVar1.TextChanged
        If txtAddVar1.Text = "" Then
            pageAdd1.Text = "Variable 1"
        Else
            pageAdd1.Text = "Variable 1  √"
        End If
    End Sub

    Private Sub txtAddVar2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddVar2.TextChanged
        If txtAddVar2.Text = "" Then
            pageAdd2.Text = "Variable 2"
        Else
            pageAdd2.Text = "Variable 2  √"
        End If
    End Sub

    Private Sub txtAddVar3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddVar3.TextChanged
        If txtAddVar3.Text = "" Then
            pageAdd3.Text = "Variable 3"
        Else
            pageAdd3.Text = "Variable 3  √"
        End If
    End Sub

    Private Sub txtAddVar4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddVar4.TextChanged
        If txtAddVar4.Text = "" Then
            ' Unlike the other Add slots, slot 4 shows an X mark when empty instead of a bare
            ' title.
            pageAdd4.Text = "Variable 4  X"
        Else
            pageAdd4.Text = "Variable 4  √"
        End If
    End Sub

    Private Sub txtAddVar5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAddVar5.TextChanged
        If txtAddVar5.Text = "" Then
            pageAdd5.Text = "Variable 5"
        Else
            pageAdd5.Text = "Variable 5  √"
        End If
    End Sub

    ''' <summary>
    ''' Setting Text to empty raises TextChanged on the name box, so the matching handler above
    ''' strips the tick from the page caption without any extra call here.
    ''' </summary>
    Private Sub cmdAddClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddClear1.Click
        txtAddVar1.Text = ""
        txtAddValue1.Text = ""
    End Sub

    Private Sub cmdAddClear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddClear2.Click
        txtAddVar2.Text = ""
        txtAddValue2.Text = ""
    End Sub

    Private Sub cmdAddClear3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddClear3.Click
        txtAddVar3.Text = ""
        txtAddValue3.Text = ""
    End Sub

    Private Sub cmdAddClear4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddClear4.Click
        txtAddVar4.Text = ""
        txtAddValue4.Text = ""
    End Sub

    Private Sub cmdAddClear5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddClear5.Click
        txtAddVar5.Text = ""
        txtAddValue5.Text = ""
    End Sub

    ''' <summary>
    ''' Any change of selected item resets the caption to its plain title; the tick comes back only
    ''' through the TextChanged handler when the combo's text is non-empty.
    ''' </summary>
    Private Sub cmbRemoveVar1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar1.SelectedIndexChanged
        pageRemove1.Text = "Variable 1"
    End Sub

    ''' <summary>
    ''' The check is on Text rather than SelectedIndex, so typed text that matches no list item also
    ''' earns the tick.
    ''' </summary>
    Private Sub cmbRemoveVar1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar1.TextChanged
        If cmbRemoveVar1.Text = "" Then
            pageRemove1.Text = "Variable 1"
        Else
            pageRemove1.Text = "Variable 1  √"
        End If
    End Sub

    Private Sub cmbRemoveVar2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar2.SelectedIndexChanged
        pageRemove2.Text = "Variable 2"
    End Sub

    Private Sub cmbRemoveVar2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar2.TextChanged
        If cmbRemoveVar2.Text = "" Then
            pageRemove2.Text = "Variable 2"
        Else
            pageRemove2.Text = "Variable 2  √"
        End If
    End Sub

    Private Sub cmbRemoveVar3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar3.SelectedIndexChanged
        pageRemove3.Text = "Variable 3"
    End Sub

    Private Sub cmbRemoveVar3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar3.TextChanged
        If cmbRemoveVar3.Text = "" Then
            pageRemove3.Text = "Variable 3"
        Else
            pageRemove3.Text = "Variable 3  √"
        End If
    End Sub

    Private Sub cmbRemoveVar4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar4.SelectedIndexChanged
        pageRemove4.Text = "Variable 4"
    End Sub

    Private Sub cmbRemoveVar4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar4.TextChanged
        If cmbRemoveVar4.Text = "" Then
            pageRemove4.Text = "Variable 4"
        Else
            pageRemove4.Text = "Variable 4  √"
        End If
    End Sub

    Private Sub cmbRemoveVar5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar5.SelectedIndexChanged
        pageRemove5.Text = "Variable 5"
    End Sub

    Private Sub cmbRemoveVar5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRemoveVar5.TextChanged
        If cmbRemoveVar5.Text = "" Then
            pageRemove5.Text = "Variable 5"
        Else
            pageRemove5.Text = "Variable 5  √"
        End If
    End Sub

    ''' <summary>
    ''' Clears the selection through SelectedIndex = -1, which raises SelectedIndexChanged and so
    ''' resets the caption of the Remove page for slot 1.
    ''' </summary>
    Private Sub cmdRemoveClear1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveClear1.Click
        cmbRemoveVar1.SelectedIndex = -1
    End Sub

    Private Sub cmdRemoveClear2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveClear2.Click
        cmbRemoveVar2.SelectedIndex = -1
    End Sub

    Private Sub cmdRemoveClear3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveClear3.Click
        cmbRemoveVar3.SelectedIndex = -1
    End Sub

    Private Sub cmdRemoveClear4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveClear4.Click
        cmbRemoveVar4.SelectedIndex = -1
    End Sub

    Private Sub cmdRemoveClear5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemoveClear5.Click
        cmbRemoveVar5.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Reloads the variable names from the ticket and reports how many were found.
    ''' </summary>
    Private Sub cmdImportJobticket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportJobticket.Click

        Dim sCount As Integer

        ' On a False result no message is shown; the count is read from the first read combo only
        ' after the import returns True.
        If ImportVarNames() = True Then
            sCount = cmbReadTicketVar1.Items.Count
            MessageBox.Show(sCount.ToString & " variables to load.", "Variables finished loading", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub cmbInteractiveVariable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInteractiveVariable.SelectedIndexChanged
        ' Whenever another variable is picked, its current value is read straight from the ticket
        ' file named in txtJobTicket.Text, so the box always shows the stored value rather than
        ' any earlier unsaved edit.
        txtInteractiveValue.Text = GetTicketVariable(txtJobTicket.Text, cmbInteractiveVariable.Text, True)
    End Sub

    Private Sub cmdInteractiveSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInteractiveSave.Click
        ' Anything but an explicit Yes, including closing the dialog, leaves the ticket untouched.
        If MessageBox.Show("Are you sure you want to save the new value for the variable:" & vbCrLf & vbCrLf & cmbInteractiveVariable.Text & "?", "Save value", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        TicketWriteValue(txtJobTicket.Text, cmbInteractiveVariable.Text, txtInteractiveValue.Text, True)
        ' Reloads the names after the write so the combos reflect the ticket as now saved.
        ImportVarNames()
    End Sub

    Private Sub cmdInteractiveAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInteractiveAdd.Click
        Dim sVariableValue As String
        Dim sVariableName As String


        ' InputBox returns an empty string both when the user cancels and when nothing is typed,
        ' so both cases end the add below.
        sVariableName = InputBox("Please enter the new variable name:", "New Variable", "")

        If sVariableName = "" Then
            Exit Sub
        End If

        ' An empty value is not checked, so cancelling this second prompt still adds the variable
        ' with an empty value.
        sVariableValue = InputBox("Please enter the new variable value:", "New Value", "")

        ' The variable is written before ImportVarNames runs, so the reloaded list already
        ' contains the new name.
        TicketAddValue(txtJobTicket.Text, sVariableName, sVariableValue, True)
        ImportVarNames()
        ' Puts the new name into the editor combo so the user lands on the variable just added.
        cmbInteractiveVariable.Text = sVariableName
    End Sub

    Private Sub cmdInteractiveRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInteractiveRemove.Click
        ' Same confirm-first rule as the save button: only Yes continues to the removal.
        If MessageBox.Show("Are you sure you want to delete the variable:" & vbCrLf & vbCrLf & cmbInteractiveVariable.Text & "?", "Removing variable from jobticket", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        TicketRemoveValue(txtJobTicket.Text, cmbInteractiveVariable.Text, True)
        ImportVarNames()
        ' The value box is emptied because the variable it showed no longer exists in the ticket.
        txtInteractiveValue.Text = ""
    End Sub

    ''' <summary>
    ''' Focusing the combo and collapsing its selection first makes it the active control, with no
    ''' highlighted text, at the moment the popup opens.
    ''' </summary>
    Private Sub picReadVar1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picReadVar1.MouseDown
        cmbReadTicketVar1.Focus()
        cmbReadTicketVar1.SelectionLength = 0
        ' The popup is anchored to the clicked picture box at the mouse position, which e.Location
        ' gives in that control's own coordinates.
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picReadVar2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picReadVar2.MouseDown
        cmbReadJobticketVar2.Focus()
        cmbReadJobticketVar2.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picReadVar3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picReadVar3.MouseDown
        cmbReadJobticketVar3.Focus()
        cmbReadJobticketVar3.SelectionLength = 0
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picReadVar4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picReadVar4.MouseDown
        cmbReadJobticketVar4.Focus()
        cmbReadJobticketVar4.SelectionLength = 0
        ' Same pattern for slot 4. No fifth picker button is handled in this part of the form.
        myPopup.Show(sender, e.Location)
    End Sub


End Class
