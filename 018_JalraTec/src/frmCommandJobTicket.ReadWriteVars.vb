' Drives the job-ticket part of the command form. It fills the ticket list from a database table,
' lets the user pick a ticket file with a dialog, and keeps the captions of five read pages and
' five write pages in step with their combo boxes. LoadTickets opens the shared "FSTdb" connection
' through modManagerCommon, reads the JobTickets table and adds each JobTicketName to
' txtJobTicket, then closes the handle. Each read or write slot has three handlers. The first
' resets its page caption when the selection changes, the second rebuilds the caption from the
' combo text, and the third, a clear button, empties the slot's controls.
Imports System.Runtime.InteropServices.Marshal

Imports Microsoft.Office.Interop
Imports System.Data.OleDb

Imports System.Runtime.InteropServices

Imports System.IO


Imports System.Data.SqlClient
Imports System.Net.Mail



Imports MonthCalendar

Partial Public Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    'Job Ticket functions

    Private Sub LoadTickets()
        ' An exception from opening, querying or reading rows ends in a message box titled "Load
        ' AOI". Because the list was already cleared, it is left empty or only partly filled.
        Try

            ' Clearing the items and the text first means that a failed open or a missing table
            ' leaves an empty list, not stale names from an earlier load.
            txtJobTicket.Items.Clear()
            txtJobTicket.Text = ""


            ' A failed open falls into the empty branch, so nothing is loaded and no message is
            ' shown. Control still reaches dbCloseHandle below.
            If (modManagerCommon.OpenWEBDatabase(gDatabasePresets("FSTdb"), True) = False) Then

            Else


                    ' A missing JobTickets table is not treated as an error; the list simply stays
                    ' empty.
                    If gDatabase("FSTdb").TableExists("JobTickets") = True Then


                    Dim dtTickets As DataTable = gDatabase("FSTdb").GetDataTable("SELECT * FROM JobTickets")

                    If (dtTickets.Rows.Count > 0) Then

                        For Each row As DataRow In dtTickets.Rows
                            ' Concatenating "" turns a DBNull name into an empty string, so a row
                            ' with no name appears as a blank entry. Duplicate names are added as
                            ' they come.
                            Me.txtJobTicket.Items.Add(row.Item("JobTicketName") & "")
                        Next

                    End If

                End If
            End If

            ' Runs after both outcomes of the open call, but only when nothing above has thrown,
            ' because it sits inside the Try.
            dbCloseHandle("FSTdb")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Load AOI", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Job Ticket functions
    Private Sub cmdBrowseJobticket_Click(sender As Object, e As EventArgs) Handles cmdBrowseJobticket.Click

        ' Uses the form's own OpenFileDialog component, not a new dialog, so its settings carry
        ' over from one browse to the next.
        Dim openfiletemplates As System.Windows.Forms.OpenFileDialog = OpenFileDialog

            ' A backslash is taken as a sign of a full path. For example, "D:\Tickets\run1" opens
            ' in "D:\Tickets" with "run1" preselected, while a bare name picked from the list
            ' starts with an empty file name.
            If String.IsNullOrEmpty(txtJobTicket.Text) = False And txtJobTicket.Text.Contains("\") Then
                openfiletemplates.InitialDirectory = Path.GetDirectoryName(txtJobTicket.Text)
                openfiletemplates.FileName = Path.GetFileName(txtJobTicket.Text)
            Else
                openfiletemplates.FileName = ""
            End If

            ' Only OK writes the chosen path back; Cancel leaves the current text untouched.
            If (openfiletemplates.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                txtJobTicket.Text = openfiletemplates.FileName
            End If

            ' Clears only the local reference; the form's dialog component is neither closed nor
            ' disposed and is used again on the next click.
            openfiletemplates = Nothing

    End Sub

    ''' <summary>
    ''' Choosing from the list resets the caption to its base text, and the TextChanged handler then
    ''' sets the suffix from the combo text.
    ''' </summary>
    Private Sub cmbReadTicketVar1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReadTicketVar1.SelectedIndexChanged
        pageReadVar1.Text = "Data Variables"
    End Sub


    ''' <summary>
    ''' For example, the text "Speed" gives the caption "Data Variables: Speed", while empty text
    ''' gives plain "Data Variables".
    ''' </summary>
    Private Sub cmbReadTicketVar1_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadTicketVar1.TextChanged
        If cmbReadTicketVar1.Text = "" Then
            pageReadVar1.Text = "Data Variables"
        Else
            pageReadVar1.Text = "Data Variables: " & cmbReadTicketVar1.Text
        End If
    End Sub

    Private Sub cmbReadJobticketVar2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbReadJobticketVar2.SelectedIndexChanged
        pageReadVar2.Text = "Data Variables"
    End Sub

    Private Sub cmbReadJobticketVar2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadJobticketVar2.TextChanged
        If cmbReadJobticketVar2.Text = "" Then
            pageReadVar2.Text = "Data Variables"
        Else
            pageReadVar2.Text = "Data Variables: " & cmbReadJobticketVar2.Text
        End If
    End Sub

    ''' <summary>
    ''' Emptying the text raises TextChanged, which restores the plain caption. Setting cmbReadVar1
    ''' to -1 drops that companion combo's selection.
    ''' </summary>
    Private Sub cmdClearReadVar1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClearReadVar1.Click
        cmbReadTicketVar1.Text = ""
        cmbReadVar1.SelectedIndex = -1
    End Sub

    Private Sub cmdClearReadVar2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClearReadVar2.Click
        cmbReadJobticketVar2.Text = ""
        cmbReadVar2.SelectedIndex = -1

    End Sub
    Private Sub cmbReadJobticketVar3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadJobticketVar3.SelectedIndexChanged
        Me.pageReadVar3.Text = "Data Variables"
    End Sub

    ''' <summary>
    ''' In this slot a non-empty text produces the caption "Data Variables: " with nothing appended.
    ''' Slots 4 and 5 behave the same way.
    ''' </summary>
    Private Sub cmbReadJobticketVar3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadJobticketVar3.TextChanged
        If cmbReadJobticketVar3.Text = "" Then
            Me.pageReadVar3.Text = "Data Variables"
        Else
            Me.pageReadVar3.Text = "Data Variables: "
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern as the first two clear buttons: the ticket-variable text and the
    ''' companion selection are reset together.
    ''' </summary>
    Private Sub cmdClearReadVar3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClearReadVar3.Click
        cmbReadJobticketVar3.Text = ""
        cmbReadVar3.SelectedIndex = -1
    End Sub

    Private Sub cmbReadJobticketVar4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadJobticketVar4.SelectedIndexChanged
        Me.pageReadVar4.Text = "Data Variables"
    End Sub

    Private Sub cmbReadJobticketVar4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadJobticketVar4.TextChanged
        If cmbReadJobticketVar4.Text = "" Then
            Me.pageReadVar4.Text = "Data Variables"
        Else
            Me.pageReadVar4.Text = "Data Variables: "
        End If
    End Sub

    Private Sub cmdClearReadVar4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClearReadVar4.Click
        cmbReadJobticketVar4.Text = ""
        cmbReadVar4.SelectedIndex = -1

    End Sub
    Private Sub cmbReadJobticketVar5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadJobticketVar5.SelectedIndexChanged
        Me.pageReadVar5.Text = "Data Variables"
    End Sub

    Private Sub cmbReadJobticketVar5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbReadJobticketVar5.TextChanged
        If cmbReadJobticketVar5.Text = "" Then
            Me.pageReadVar5.Text = "Data Variables"
        Else
            Me.pageReadVar5.Text = "Data Variables: "
        End If
    End Sub

    Private Sub cmdClearReadVar5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClearReadVar5.Click
        cmbReadJobticketVar5.Text = ""
        cmbReadVar5.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Write slots mirror the read slots, but each one pairs the combo with a value text box
    ''' instead of a second combo.
    ''' </summary>
    Private Sub cmbWriteJobticketVar1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbWriteJobticketVar1.SelectedIndexChanged
        Me.pageWrite1.Text = "Data Variables"
    End Sub

    ''' <summary>
    ''' For example, the text "Count" gives "Data Variables: Count"; empty text gives "Data
    ''' Variables".
    ''' </summary>
    Private Sub cmbWriteJobticketVar1_TextChanged(sender As System.Object, e As System.EventArgs) Handles cmbWriteJobticketVar1.TextChanged

        If cmbWriteJobticketVar1.Text = "" Then
            Me.pageWrite1.Text = "Data Variables"
        Else
            Me.pageWrite1.Text = "Data Variables: " & cmbWriteJobticketVar1.Text
        End If

    End Sub

    ''' <summary>
    ''' Unlike the read clear buttons, this clears the combo through SelectedIndex = -1 rather than
    ''' by setting Text, and it also empties the value to write.
    ''' </summary>
    Private Sub cmdWriteClear1_Click(sender As Object, e As EventArgs) Handles cmdWriteClear1.Click
        cmbWriteJobticketVar1.SelectedIndex = -1

        txtWriteValue1.Text = ""
    End Sub


    Private Sub cmbWriteJobticketVar2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar2.SelectedIndexChanged
        Me.pageWrite2.Text = "Data Variables"
    End Sub

    Private Sub cmbWriteJobticketVar2_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar2.TextChanged
        If cmbWriteJobticketVar2.Text = "" Then
            Me.pageWrite2.Text = "Data Variables"
        Else
            Me.pageWrite2.Text = "Data Variables: " & cmbWriteJobticketVar2.Text
        End If
    End Sub

    ''' <summary>
    ''' Resets slot 2 the same way as slot 1: the selection is dropped and the value box is emptied.
    ''' </summary>
    Private Sub cmdWriteClear2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdWriteClear2.Click
        cmbWriteJobticketVar2.SelectedIndex = -1
        txtWriteValue2.Text = ""
    End Sub

    Private Sub cmbWriteJobticketVar3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar3.SelectedIndexChanged
        Me.pageWrite3.Text = "Data Variables"
    End Sub

    ''' <summary>
    ''' A non-empty text gives only the "Data Variables: " prefix here, as in write slots 4 and 5.
    ''' </summary>
    Private Sub cmbWriteJobticketVar3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar3.TextChanged
        If cmbWriteJobticketVar3.Text = "" Then
            Me.pageWrite3.Text = "Data Variables"
        Else
            Me.pageWrite3.Text = "Data Variables: "
        End If
    End Sub

    ''' <summary>
    ''' Clears slot 3's selection and value together, so no half-filled write remains.
    ''' </summary>
    Private Sub cmdWriteClear3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdWriteClear3.Click
        cmbWriteJobticketVar3.SelectedIndex = -1
        txtWriteValue3.Text = ""
    End Sub

    Private Sub cmbWriteJobticketVar4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar4.SelectedIndexChanged
        Me.pageWrite4.Text = "Data Variables"
    End Sub

    Private Sub cmbWriteJobticketVar4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar4.TextChanged
        If cmbWriteJobticketVar4.Text = "" Then
            Me.pageWrite4.Text = "Data Variables"
        Else
            Me.pageWrite4.Text = "Data Variables: "
        End If
    End Sub

    ''' <summary>
    ''' Same reset for slot 4: selection index -1 and an empty value.
    ''' </summary>
    Private Sub cmdWriteClear4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdWriteClear4.Click
        cmbWriteJobticketVar4.SelectedIndex = -1
        txtWriteValue4.Text = ""
    End Sub

    Private Sub cmbWriteJobticketVar5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar5.SelectedIndexChanged
        Me.pageWrite5.Text = "Data Variables"
    End Sub

    ''' <summary>
    ''' Only empty versus non-empty text matters here; the caption never shows the variable name.
    ''' </summary>
    Private Sub cmbWriteJobticketVar5_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbWriteJobticketVar5.TextChanged
        If cmbWriteJobticketVar5.Text = "" Then
            Me.pageWrite5.Text = "Data Variables"
        Else
            Me.pageWrite5.Text = "Data Variables: "
        End If
    End Sub

    ''' <summary>
    ''' Final slot reset; it leaves the caption to whatever the combo's own change events produce.
    ''' </summary>
    Private Sub cmdWriteClear5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdWriteClear5.Click
        cmbWriteJobticketVar5.SelectedIndex = -1
        txtWriteValue5.Text = ""
    End Sub

End Class
