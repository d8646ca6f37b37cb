' Lets the user set up a job ticket command. The command names ticket variables to read into
' program variables, ticket variables to write, add and remove, and a ticket ID, a close flag,
' feedback text and web file fields. Load fills the controls from the shared array
' modManagerCommon.garrData. cmdOk packs the same controls back into modManagerCommon.gData as one
' pipe-separated string whose field order matches those array indices, so the two methods must
' change together. GetTicketVariable is separate: it scans a ticket file for an IN-prefixed
' variable entry and returns the text that follows its equals sign.
Imports System.IO
Imports System.Text.RegularExpressions
Imports ComponentFactory.Krypton.Toolkit

Partial Public Class frmCommandJobTicket
    Inherits KryptonForm


#Region " --Windows Form Designer generated code-- "

    Private Sub frmCommandJobTicket_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        With Me

            ' The five read-target lists get the same entries: local variables written as <name>
            ' and shared ones as @name@. For example, a variable Count appears as "<Count>" and a
            ' shared one as "@Count@". These lists must be filled before the restore steps below,
            ' because those steps check Contains against them.
            Dim varVariable As clsVariable
            Dim varSharedVariable As clsVariable
            If Not modCommonAll.gVariables Is Nothing Then
                For Each varVariable In modCommonAll.gVariables
                    .cmbReadVar1.Items.Add("<" & varVariable.varName & ">")
                    .cmbReadVar2.Items.Add("<" & varVariable.varName & ">")
                    .cmbReadVar3.Items.Add("<" & varVariable.varName & ">")
                    .cmbReadVar4.Items.Add("<" & varVariable.varName & ">")
                    .cmbReadVar5.Items.Add("<" & varVariable.varName & ">")
                Next
            End If

            If Not modCommonAll.gVariablesShared Is Nothing Then
                For Each varSharedVariable In modCommonAll.gVariablesShared
                    .cmbReadVar1.Items.Add("@" & varSharedVariable.varName & "@")
                    .cmbReadVar2.Items.Add("@" & varSharedVariable.varName & "@")
                    .cmbReadVar3.Items.Add("@" & varSharedVariable.varName & "@")
                    .cmbReadVar4.Items.Add("@" & varSharedVariable.varName & "@")
                    .cmbReadVar5.Items.Add("@" & varSharedVariable.varName & "@")
                Next
            End If

            ' Index 36 holds the mode: "Update Job Ticket file" selects the database option, and
            ' anything else selects the file option. In database mode the saved ticket name is
            ' restored only if txtJobTicket already lists it; in file mode any text is accepted.
            If modManagerCommon.garrData(36) = "Update Job Ticket file" Then
                .optDATABASE.Checked = True
                If modManagerCommon.garrData(0) <> "" Then
                    If (.txtJobTicket.Items.Contains(modManagerCommon.garrData(0))) Then
                        .txtJobTicket.Text = modManagerCommon.garrData(0)
                    End If
                End If
            Else
                .optFILE.Checked = True
                .txtJobTicket.Text = modManagerCommon.garrData(0)
            End If
            .cmbReadTicketVar1.Text = modManagerCommon.garrData(1)
            ' A saved target at index 2, 4, 6, 8 or 10 is restored only while it is still one of
            ' the listed variables. A name that is no longer listed leaves the box blank instead
            ' of showing text that matches nothing.
            If modManagerCommon.garrData(2) <> "" AndAlso .cmbReadVar1.Items.Contains(modManagerCommon.garrData(2)) Then
                .cmbReadVar1.Text = modManagerCommon.garrData(2)
            End If
            .cmbReadJobticketVar2.Text = modManagerCommon.garrData(3)
            If modManagerCommon.garrData(4) <> "" AndAlso .cmbReadVar2.Items.Contains(modManagerCommon.garrData(4)) Then
                .cmbReadVar2.Text = modManagerCommon.garrData(4)
            End If
            .cmbReadJobTicketVar3.Text = modManagerCommon.garrData(5)
            If modManagerCommon.garrData(6) <> "" AndAlso .cmbReadVar3.Items.Contains(modManagerCommon.garrData(6)) Then
                .cmbReadVar3.Text = modManagerCommon.garrData(6)
            End If
            .cmbReadJobticketVar4.Text = modManagerCommon.garrData(7)
            If modManagerCommon.garrData(8) <> "" AndAlso .cmbReadVar4.Items.Contains(modManagerCommon.garrData(8)) Then
                .cmbReadVar4.Text = modManagerCommon.garrData(8)
            End If
            .cmbReadJobTicketVar5.Text = modManagerCommon.garrData(9)
            If modManagerCommon.garrData(10) <> "" AndAlso .cmbReadVar5.Items.Contains(modManagerCommon.garrData(10)) Then
                .cmbReadVar5.Text = modManagerCommon.garrData(10)
            End If
            ' Indices 11 to 20 are write name/value pairs, 21 to 30 are add pairs and 31 to 35 are
            ' remove names, all copied as plain text without checks.
            .cmbWriteJobticketVar1.Text = modManagerCommon.garrData(11)
            .txtWriteValue1.Text = modManagerCommon.garrData(12)
            .cmbWriteJobticketVar2.Text = modManagerCommon.garrData(13)
            .txtWriteValue2.Text = modManagerCommon.garrData(14)
            .cmbWriteJobticketVar3.Text = modManagerCommon.garrData(15)
            .txtWriteValue3.Text = modManagerCommon.garrData(16)
            .cmbWriteJobticketVar4.Text = modManagerCommon.garrData(17)
            .txtWriteValue4.Text = modManagerCommon.garrData(18)
            .cmbWriteJobticketVar5.Text = modManagerCommon.garrData(19)
            .txtWriteValue5.Text = modManagerCommon.garrData(20)
            .txtAddVar1.Text = modManagerCommon.garrData(21)
            .txtAddValue1.Text = modManagerCommon.garrData(22)
            .txtAddVar2.Text = modManagerCommon.garrData(23)
            .txtAddValue2.Text = modManagerCommon.garrData(24)
            .txtAddVar3.Text = modManagerCommon.garrData(25)
            .txtAddValue3.Text = modManagerCommon.garrData(26)
            .txtAddVar4.Text = modManagerCommon.garrData(27)
            .txtAddValue4.Text = modManagerCommon.garrData(28)
            .txtAddVar5.Text = modManagerCommon.garrData(29)
            .txtAddValue5.Text = modManagerCommon.garrData(30)
            .cmbRemoveVar1.Text = modManagerCommon.garrData(31)
            .cmbRemoveVar2.Text = modManagerCommon.garrData(32)
            .cmbRemoveVar3.Text = modManagerCommon.garrData(33)
            .cmbRemoveVar4.Text = modManagerCommon.garrData(34)
            .cmbRemoveVar5.Text = modManagerCommon.garrData(35)
            ' Empty entries at 37 to 39 leave the designer defaults in place. Index 38 goes
            ' through CBool, so it must be text CBool accepts; cmdOk writes "True" or "False"
            ' there.
            If modManagerCommon.garrData(37) <> "" Then
                .txtTicketID.Text = modManagerCommon.garrData(37)
            End If
            If modManagerCommon.garrData(38) <> "" Then
                .chkCloseTicket.Checked = CBool(modManagerCommon.garrData(38))
            End If
            If modManagerCommon.garrData(39) <> "" Then
                .txtFeedback.Text = modManagerCommon.garrData(39)
            End If
            .txtWEBfile.Text = modManagerCommon.garrData(40)
            .txtWEBfileDescription.Text = modManagerCommon.garrData(41)
            .txtWEBroot.Text = modManagerCommon.garrData(42)
            myPopup = ManagerContextPopupMenu()
        End With
    End Sub
    ''' <summary>
    ''' Saving requires a ticket file name. When the name is empty, the error icon is shown and the
    ''' dialog stays open with gData untouched. A non-empty name clears any earlier error before the
    ''' fields are packed.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        If Me.txtJobTicket.Text = "" Then
            Me.ErrorProvider1.SetError(Me.txtJobTicket, "Job Ticket file : can not be empty")
            Exit Sub
        Else
            Me.ErrorProvider1.SetError(Me.txtJobTicket, "")
        End If
        ' Builds 43 fields joined by "|", in the order Load reads them from garrData: 0 ticket, 1
        ' to 10 read pairs, 11 to 20 write pairs, 21 to 30 add pairs, 31 to 35 remove names, 36
        ' mode, 37 ID, 38 close flag, 39 feedback, 40 to 42 web fields. The last field has no
        ' trailing separator.
        modManagerCommon.gData = Me.txtJobTicket.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadTicketVar1.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadVar1.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadJobticketVar2.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadVar2.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadJobticketVar3.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadVar3.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadJobticketVar4.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadVar4.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadJobticketVar5.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbReadVar5.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbWriteJobticketVar1.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWriteValue1.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbWriteJobticketVar2.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWriteValue2.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbWriteJobticketVar3.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWriteValue3.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbWriteJobticketVar4.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWriteValue4.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbWriteJobticketVar5.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWriteValue5.Text & "|"

        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddVar1.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddValue1.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddVar2.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddValue2.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddVar3.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddValue3.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddVar4.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddValue4.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddVar5.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtAddValue5.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbRemoveVar1.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbRemoveVar2.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbRemoveVar3.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbRemoveVar4.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.cmbRemoveVar5.Text & "|"
        ' The mode field is written either as "NONE" or as the exact text that Load compares
        ' against at index 36, so the option round-trips.
        If Me.optFILE.Checked = True Then
            modManagerCommon.gData = modManagerCommon.gData & "NONE|"
        Else
            modManagerCommon.gData = modManagerCommon.gData & "Update Job Ticket file|"
        End If
        modManagerCommon.gData = modManagerCommon.gData & Me.txtTicketID.Text & "|"
        ' Written as the literal "True" or "False" so that Load can turn it back into a checkbox
        ' state with CBool.
        If Me.chkCloseTicket.Checked = True Then
            modManagerCommon.gData = modManagerCommon.gData & "True|"
        Else
            modManagerCommon.gData = modManagerCommon.gData & "False|"
        End If
        modManagerCommon.gData = modManagerCommon.gData & Me.txtFeedback.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWEBfile.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWEBfileDescription.Text & "|"
        modManagerCommon.gData = modManagerCommon.gData & Me.txtWEBroot.Text
        ' Setting DialogResult closes the form when it was shown with ShowDialog, leaving the
        ' packed string in gData.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' Cancel leaves gData as it was, since only cmdOk assigns it.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
#End Region

    ''' <summary>
    ''' Returns the value from the first line in the ticket file that has an entry like &lt;INname=
    ''' followed by at least one character. The "IN" prefix and the name are matched
    ''' case-sensitively. VarName goes into both patterns unescaped, so characters such as "." or
    ''' "(" act as regex syntax. A missing file, no matching line, or any exception all yield "". An
    ''' exception is logged only when bInteractive is False.
    ''' </summary>
    Friend Function GetTicketVariable(JobticketFile As String, VarName As String, Optional bInteractive As Boolean = False) As String
        Dim line As String
        Try
            If File.Exists(JobticketFile) Then
                ' Decodes the file with Encoding.Default, the platform default encoding, not with
                ' an encoding detected from the file.
                Using sr As New StreamReader(JobticketFile, System.Text.Encoding.Default)
                    Do While Not sr.EndOfStream
                        line = sr.ReadLine

                        If Regex.IsMatch(line, "<\s*IN" & VarName & "\s*=\s*.") Then
                            sr.Close()
                            ' The replace removes everything from the line start through the name
                            ' and its equals sign, and keeps the rest of the line. Because the
                            ' leading .* is greedy, the last such entry on the line is used. The
                            ' lookahead needs one character, optional spaces and ">" after the
                            ' captured part. For example, with VarName "Name" the line <INName=ABC
                            ' > captures "AB", and the call returns "ABC >". If no ">" follows,
                            ' nothing is replaced and the whole line is returned.
                            Return Regex.Replace(line, "(.*<\s*IN" & VarName & ")(\s*=\s*)(.*?)(?=.\s*\>)", "$3")
                        End If
                    Loop
                End Using
            End If
            ' Reached when the file does not exist or no line matched, so these cases look the
            ' same to the caller as a variable with an empty value.
            Return ""
        Catch ex As Exception
            If (bInteractive = False) Then modManagerCommon.LogMessage("Ticket Variable error: " & ex.Message, modCommonAll.LogMessageEnum.eError, True)
            Return ""
        End Try
    End Function

End Class
