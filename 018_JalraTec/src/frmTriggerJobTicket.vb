' A dialog that edits one job-ticket trigger setting, held in setupData as six comma-separated
' fields: ticket, variable name, value, source (FILE or DATABASE), ticket-ID variable, and trigger
' mode (TRIGGER_TICKET or TRIGGER_VARIABLE). The caller fills setupData before showing the form,
' Load spreads the fields over the controls, and OK validates them and rebuilds the string through
' SaveSettings. The DATABASE and FILE radio handlers switch which controls are usable and reset
' the lists. In DATABASE mode, ticket IDs are read from the JOBTICKETS table. In FILE mode, a
' ticket file can be browsed to, its lines imported as variable names, and the setting run through
' TriggerJobTicketTest.
Imports System.IO

Public Class frmTriggerJobTicket
    ''' <summary>
    ''' Comma-separated setting string read by Load and rewritten by SaveSettings; field order must
    ''' stay the same in both.
    ''' </summary>
    Public setupData As String

    Private Sub frmTriggerJobTicket_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.cmbTicketID.Items.Clear()

        ' The ticket-ID list offers each global and shared variable as a {%name%} placeholder, so
        ' the ticket ID is chosen from a variable rather than typed as a literal.
        If Not gVariables Is Nothing Then
            For Each var As clsVariable In gVariables
                Me.cmbTicketID.Items.Add("{%" & var.varName & "%}")
            Next
        End If

        If Not gVariablesShared Is Nothing Then
            For Each var As clsVariable In gVariablesShared
                Me.cmbTicketID.Items.Add("{%" & var.varName & "%}")
            Next
        End If

        If setupData = "" Then
            Exit Sub
        End If

        ' ReDim Preserve pads the array to exactly six entries, so indexes 0 to 5 are always
        ' valid; for "a,b,c", entries 3 to 5 are Nothing and compare equal to "", which leads to
        ' the ticket trigger and the non-DATABASE branch.
        Dim arrData() As String = Split(setupData, ",", -1, CompareMethod.Text)
        ReDim Preserve arrData(5)

        If arrData(5) = "TRIGGER_VARIABLE" Then
            Me.optTriggerVariable.Checked = True
        Else
            Me.optTriggerTicket.Checked = True
        End If

        ' Checking optDATABASE runs its handler, which reloads cmbJobTicket from the database,
        ' clears cmbVarname and forces TRIGGER_TICKET, overriding the mode chosen just above.
        If arrData(3) = "DATABASE" Then
            Me.optDATABASE.Checked = True
            ' A stored ticket is restored only if it is still among the IDs just loaded from the
            ' database.
            If Me.cmbJobTicket.Items.Contains(arrData(0)) Then
                Me.cmbJobTicket.Text = arrData(0)
            End If
            If Me.cmbVarname.Items.Contains(arrData(1)) Then
                Me.cmbVarname.Text = arrData(1)
            End If
        Else
            Me.cmbJobTicket.Text = arrData(0)
            Me.cmbVarname.Text = arrData(1)
        End If
        Me.txtValue.Text = arrData(2)

        If arrData(4) <> "" Then
            If Me.cmbTicketID.Items.Contains(arrData(4)) Then
                Me.cmbTicketID.Text = arrData(4)
            End If
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
#If TraceOn Then
        modLogging.logEnter()
#End If

        ' A job ticket is always required; FILE mode also needs the variable and its value,
        ' otherwise the ticket-ID variable is needed. Each failed check leaves DialogResult unset
        ' and the error icon on the offending control, while SetError with "" removes an earlier
        ' icon.
        If Me.cmbJobTicket.Text = "" Then
            Me.ErrorProvider1.SetError(cmbJobTicket, "Please specify the Job Ticket.")
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(cmbJobTicket, "")
        End If

        If Me.optFILE.Checked Then
            If Me.cmbVarname.Text = "" Then
                Me.ErrorProvider1.SetError(cmbVarname, "Please specify the variable for the Job Ticket path.")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(cmbVarname, "")
            End If
            If Me.txtValue.Text = "" Then
                Me.ErrorProvider1.SetError(txtValue, "Please specify the value of the variable.")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(txtValue, "")
            End If
        Else
            If cmbTicketID.Text = "" Then
                Me.ErrorProvider1.SetError(cmbTicketID, "Please specify the Ticket variable name.")
                Exit Sub
            Else
                Me.ErrorProvider1.SetError(cmbTicketID, "")
            End If
        End If

        Me.SaveSettings()

        Me.DialogResult = System.Windows.Forms.DialogResult.OK

#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    ''' <summary>
    ''' Builds fields in the order Load indexes them, for example
    ''' "ticket.txt,STATUS,DONE,FILE,,TRIGGER_VARIABLE" when no ticket ID is chosen.
    ''' </summary>
    Private Sub SaveSettings()
        Me.setupData = ""

        Me.setupData = Me.cmbJobTicket.Text & ","
        Me.setupData &= Me.cmbVarname.Text & ","
        Me.setupData &= Me.txtValue.Text & ","
        If Me.optFILE.Checked Then
            Me.setupData &= "FILE" & ","
        Else
            Me.setupData &= "DATABASE,"
        End If

        Me.setupData &= Me.cmbTicketID.Text & ","

        If Me.optTriggerTicket.Checked Then
            Me.setupData &= "TRIGGER_TICKET"
        Else
            Me.setupData &= "TRIGGER_VARIABLE"
        End If
    End Sub

    ''' <summary>
    ''' Fills cmbJobTicket with every TICKETID from the DEFAULT database preset; the handle is
    ''' closed only when OpenWEBDatabase succeeded, and any exception is reported in a message box
    ''' instead of being raised.
    ''' </summary>
    Private Sub LoadTickets()
        Dim dbO As clsDBpreset

        Dim row As DataRow

        Try
            Me.cmbJobTicket.Items.Clear()
            Me.cmbJobTicket.Text = ""

            dbO = gDatabasePresets("DEFAULT")

            If modManagerCommon.OpenWEBDatabase(dbO, True, False) Then
                If gDatabase("DEFAULT").dbCon.executeSELECTstatement("SELECT TICKETID FROM JOBTICKETS") Then
                    If gDatabase("DEFAULT").dbCon.ResultDataSet.Tables.Item(0).Rows.Count > 0 Then
                        For Each row In gDatabase("DEFAULT").dbCon.ResultDataSet.Tables.Item(0).Rows
                            ' Concatenating with "" makes the field value a string before it is
                            ' added.
                            Me.cmbJobTicket.Items.Add(row("TICKETID") & "")
                        Next
                    End If
                End If

                modManagerCommon.dbCloseHandle("DEFAULT")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, gMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseJobticket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseJobticket.Click
        With Me.OpenFileDialog
            ' The dialog is pre-positioned only for a literal path; a {%...%} placeholder is not a
            ' real location, so the file name is just blanked.
            If Me.cmbJobTicket.Text <> "" And Not Me.cmbJobTicket.Text.Contains("{%") Then
                .InitialDirectory = Path.GetDirectoryName(Me.cmbJobTicket.Text)
                .FileName = Path.GetFileName(Me.cmbJobTicket.Text)
            Else
                .FileName = ""
            End If

            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.cmbJobTicket.Text = .FileName
            End If
        End With
    End Sub

    ''' <summary>
    ''' The reported count is the number of combo items after import, blank lines excluded and
    ''' duplicates included.
    ''' </summary>
    Private Sub cmdImportJobticket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportJobticket.Click
#If TraceOn Then
        modLogging.logEnter()
#End If
        Dim varcount As Integer

        ' ImportVarNames returns False when the file is missing or reading fails, so no count is
        ' shown then.
        If Not Me.ImportVarNames Then Exit Sub

        varcount = Me.cmbVarname.Items.Count

        MessageBox.Show(varcount.ToString & " variable(s) have been imported from the Job Ticket.", gMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    ''' <summary>
    ''' Each non-blank line of the ticket file becomes a variable name, read with the system default
    ''' encoding. The regex greedily removes text from the first "schedule" to the last "end" on the
    ''' line, case-sensitively, so "JOB1 schedule 5 end" becomes "JOB1 ".
    ''' </summary>
    Private Function ImportVarNames() As Boolean
#If TraceOn Then
        modLogging.logEnter()
#End If

        Dim Line As String

        Try
            Me.cmbVarname.Items.Clear()

            ' A missing file returns False silently, after the list has already been cleared.
            If Not File.Exists(Me.cmbJobTicket.Text) Then
                Exit Function
            End If

            Using sr As StreamReader = New StreamReader(Me.cmbJobTicket.Text, System.Text.Encoding.Default)
                While Not sr.EndOfStream
                    Line = sr.ReadLine
                    If Line.Trim = "" Then
                        Continue While
                    End If
                    Me.cmbVarname.Items.Add(System.Text.RegularExpressions.Regex.Replace(Line, "schedule.*end", ""))
                End While
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, gMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Function
        End Try
#If TraceOn Then
        modLogging.logExit()
#End If
        Return True
    End Function

    Private Sub picVarname_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picVarname.MouseDown
#If TraceOn Then
        modLogging.logEnter()
#End If
        ' Focuses the linked field and drops its selection before the shared popup menu opens at
        ' the click point.
        Me.cmbVarname.Focus()
        Me.cmbVarname.SelectionLength = 0

        modManagerCommon.ManagerContextPopupMenu().Show(CType(sender, Control), e.Location)

#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    Private Sub picJobticket_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picJobticket.MouseDown
#If TraceOn Then
        modLogging.logEnter()
#End If

        Me.cmbJobTicket.Focus()
        Me.cmbJobTicket.SelectionLength = 0

        modManagerCommon.ManagerContextPopupMenu().Show(CType(sender, Control), e.Location)

#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    Private Sub picValue_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picValue.MouseDown
#If TraceOn Then
        modLogging.logEnter()
#End If

        Me.txtValue.Focus()
        modManagerCommon.ManagerContextPopupMenu().Show(CType(sender, Control), e.Location)

#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    Private Sub cmdTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTest.Click
#If TraceOn Then
        modLogging.logEnter()
#End If

        Me.Cursor = Cursors.WaitCursor

        ' Refreshing the status bar repaints the text before the test call blocks the form.
        Me.txtStatusInfo.Text = "Ready for jobs"
        Me.sbStatus.Refresh()

        ' SaveSettings runs first so the test uses the current control values, split into the same
        ' fields Load reads.
        Me.SaveSettings()
        Dim result As Boolean = CBool(modCommonAll.TriggerJobTicketTest(Split(Me.setupData, ",", -1, CompareMethod.Text)))

        Me.Cursor = Cursors.Default

        Me.txtStatusInfo.Text = "Result: " & result.ToString
        MessageBox.Show(result.ToString, gMsgTitle, MessageBoxButtons.OK, MessageBoxIcon.Information)
#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    Private Sub optDATABASE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDATABASE.CheckedChanged
#If TraceOn Then
        modLogging.logEnter()
#End If

        ' CheckedChanged also fires when the option is unchecked; only the checked case
        ' reconfigures the form.
        If Not Me.optDATABASE.Checked Then Exit Sub

        Me.cmdTest.Enabled = False
        Me.cmdBrowseJobticket.Enabled = False
        Me.cmdImportJobticket.Enabled = False

        Me.lblTicketID.Enabled = True
        Me.cmbTicketID.Enabled = True
        Me.gbCondition.Enabled = False

        ' The database source supports only ticket triggers, so the mode is fixed to
        ' TRIGGER_TICKET and both options and the condition panel are locked.
        Me.optTriggerTicket.Checked = True

        Me.optTriggerTicket.Enabled = False
        Me.optTriggerVariable.Enabled = False
        Me.panelFILE.Enabled = False

        Me.cmbVarname.Items.Clear()
        Me.cmbVarname.Text = ""

        Me.LoadTickets()

#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    Private Sub optFILE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optFILE.CheckedChanged
#If TraceOn Then
        modLogging.logEnter()
#End If

        If Not Me.optFILE.Checked Then Exit Sub

        Me.cmdTest.Enabled = True
        Me.cmdBrowseJobticket.Enabled = True
        Me.cmdImportJobticket.Enabled = True

        Me.lblTicketID.Enabled = False
        Me.cmbTicketID.Enabled = False
        Me.gbCondition.Enabled = True
        Me.optTriggerTicket.Enabled = True
        Me.optTriggerVariable.Enabled = True
        ' The condition panel follows the trigger mode, usable only for TRIGGER_VARIABLE.
        Me.panelFILE.Enabled = Me.optTriggerVariable.Checked

        ' Ticket IDs loaded for DATABASE mode are not file paths, so both lists are emptied when
        ' switching to FILE.
        Me.cmbJobTicket.Items.Clear()
        Me.cmbJobTicket.Text = ""

        Me.cmbVarname.Items.Clear()
        Me.cmbVarname.Text = ""

#If TraceOn Then
        modLogging.logExit()
#End If
    End Sub

    Private Sub optTriggerTicket_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTriggerTicket.CheckedChanged
        ' Runs on both check and uncheck of the ticket option; the panel is meant to be usable
        ' only in variable-trigger mode.
        Me.panelFILE.Enabled = False
    End Sub

    Private Sub optTriggerVariable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTriggerVariable.CheckedChanged
        Me.panelFILE.Enabled = True
    End Sub
End Class
