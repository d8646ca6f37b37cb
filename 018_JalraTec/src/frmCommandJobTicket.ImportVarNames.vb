' Refills the job-ticket variable drop-downs on this form from a job ticket text, either a local
' file or a file kept in the web database, then puts back each earlier choice that still appears.
' Each combo's current text is saved and its list cleared first, the lists are rebuilt line by
' line, and the saved texts are reapplied only where the new list contains them. Option Compare
' Text makes the string = and <> tests in this file case-insensitive.
Option Compare Text
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports JalraTec.mdlNetwork
Imports JalraTec.clsGlobals
Imports JalraTec.modManagerCommon


Partial Public Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm


    ''' <summary>
    ''' Returns True only when the file branch finds and reads the ticket. A missing file and the
    ''' database branch give False. An exception is shown in a message box, and the result is then
    ''' whatever was assigned before it.
    ''' </summary>
    Private Function ImportVarNames() As Boolean

        Try
            Dim varName As String
            ' Each array has upper bound 5, so slots 1 to 5 match the five combos of each group
            ' and slot 0 is unused.
            Dim ReadTicketVal(5), WriteTicketVal(5), RemoveVal(5) As String
            ReadTicketVal(1) = Me.cmbReadTicketVar1.Text
            ' The text is read before Items.Clear so the user's current choice can be restored
            ' once the list is rebuilt. The same capture-then-clear pair repeats for all fifteen
            ' read, write and remove combos.
            Me.cmbReadTicketVar1.Items.Clear()

            ReadTicketVal(2) = Me.cmbReadJobticketVar2.Text
            Me.cmbReadJobticketVar2.Items.Clear()

            ReadTicketVal(3) = Me.cmbReadJobticketVar3.Text
            Me.cmbReadJobticketVar3.Items.Clear()

            ReadTicketVal(4) = Me.cmbReadJobticketVar4.Text
            Me.cmbReadJobticketVar4.Items.Clear()

            ReadTicketVal(5) = Me.cmbReadJobticketVar5.Text
            Me.cmbReadJobticketVar5.Items.Clear()

            WriteTicketVal(1) = Me.cmbWriteJobticketVar1.Text
            Me.cmbWriteJobticketVar1.Items.Clear()

            WriteTicketVal(2) = Me.cmbWriteJobticketVar2.Text
            Me.cmbWriteJobticketVar2.Items.Clear()

            WriteTicketVal(3) = Me.cmbWriteJobticketVar3.Text
            Me.cmbWriteJobticketVar3.Items.Clear()

            WriteTicketVal(4) = Me.cmbWriteJobticketVar4.Text
            Me.cmbWriteJobticketVar4.Items.Clear()

            WriteTicketVal(5) = Me.cmbWriteJobticketVar5.Text
            Me.cmbWriteJobticketVar5.Items.Clear()

            RemoveVal(1) = Me.cmbRemoveVar1.Text
            Me.cmbRemoveVar1.Items.Clear()

            RemoveVal(2) = Me.cmbRemoveVar2.Text
            Me.cmbRemoveVar2.Items.Clear()

            RemoveVal(3) = Me.cmbRemoveVar3.Text
            Me.cmbRemoveVar3.Items.Clear()

            RemoveVal(4) = Me.cmbRemoveVar4.Text
            Me.cmbRemoveVar4.Items.Clear()

            RemoveVal(5) = Me.cmbRemoveVar5.Text
            Me.cmbRemoveVar5.Items.Clear()

            'interactieve variabele

            varName = Me.cmbInteractiveVariable.Text
            Me.cmbInteractiveVariable.Items.Clear()

            ' When optFILE is checked, txtJobTicket holds a local file path. Otherwise the same
            ' text names a file in the database opened through the preset dataPresetSharepoint.
            If Me.optFILE.Checked = True Then
                If File.Exists(Me.txtJobTicket.Text) Then

                    Dim strLine As String
                    ' Encoding.Default decodes the file with the system's default code page.
                    Using ticketReader As StreamReader = New StreamReader(Me.txtJobTicket.Text, System.Text.Encoding.Default)
                        Do Until ticketReader.EndOfStream
                            strLine = ticketReader.ReadLine()
                            ' Lines that are empty or only whitespace are skipped, so they add no
                            ' blank entries.
                            If strLine.Trim = "" Then Continue Do
                            ' Each kept line goes into every combo with that combo's own pattern
                            ' removed. A pattern that matches nothing leaves the line unchanged.
                            ' This combo and cmbInteractiveVariable use the same pattern, so their
                            ' lists match.
                            Me.cmbReadTicketVar1.Items.Add(Regex.Replace(strLine, varEnterVariable, "")) 'remove the pattern formate from name

                            Me.cmbReadJobticketVar2.Items.Add(Regex.Replace(strLine, varJobticket_var_2, ""))
                            Me.cmbReadJobticketVar3.Items.Add(Regex.Replace(strLine, varJobticket_var_3, ""))
                            Me.cmbReadJobticketVar4.Items.Add(Regex.Replace(strLine, varJobticket_var_4, ""))
                            Me.cmbReadJobticketVar5.Items.Add(Regex.Replace(strLine, varJobticket_var_5, ""))
                            Me.cmbWriteJobticketVar1.Items.Add(Regex.Replace(strLine, varIntern_jobTicket_1, ""))
                            Me.cmbWriteJobticketVar2.Items.Add(Regex.Replace(strLine, varIntern_jobTicket_2, ""))
                            Me.cmbWriteJobticketVar3.Items.Add(Regex.Replace(strLine, varIntern_jobTicket_3, ""))
                            Me.cmbWriteJobticketVar4.Items.Add(Regex.Replace(strLine, varIntern_jobTicket_4, ""))
                            Me.cmbWriteJobticketVar5.Items.Add(Regex.Replace(strLine, varIntern_jobTicket_5, ""))

                            Me.cmbRemoveVar1.Items.Add(Regex.Replace(strLine, varTrans_send_1, ""))
                            Me.cmbRemoveVar2.Items.Add(Regex.Replace(strLine, varTrans_send_2, ""))
                            Me.cmbRemoveVar3.Items.Add(Regex.Replace(strLine, varTrans_send_3, ""))
                            Me.cmbRemoveVar4.Items.Add(Regex.Replace(strLine, varTrans_send_4, ""))
                            Me.cmbRemoveVar5.Items.Add(Regex.Replace(strLine, varTrans_send_5, ""))

                            Me.cmbInteractiveVariable.Items.Add(Regex.Replace(strLine, varEnterVariable, "")) 'remove the pattern formate from name

                        Loop
                    End Using
                    ' This is set only after the whole file has been read.
                    ImportVarNames = True
                Else
                    ' A missing file leaves all lists empty, so none of the saved choices can be
                    ' restored below.
                    ImportVarNames = False

                End If
            Else
                ' This branch never assigns the result, so it returns False even when the lists
                ' are filled. The Try/Finally closes the preset's handle even if a line below
                ' throws.
                If OpenWEBDatabase(gDatabasePresets.Item(dataPresetSharepoint), True, False) = True Then
                    Try


                    If gDatabase("File").Exists(txtJobTicket.Text, cDBTypeSamePath) Then

                        ' Count > 0 guards the Item(0) lookups below. LoadTXTFile is called again
                        ' at each use rather than being kept in a variable.
                        If (gDatabase("File").LoadTXTFile(0, 0, txtJobTicket.Text, Nothing, Nothing).Values.Count > 0) Then

                            ' Fixed entries come before the file's names: an empty choice and a
                            ' note line for the first read combo, and header lines for the next
                            ' ones.
                            With cmbReadTicketVar1.Items
                                .Add("")
                                .Add("##########   fill in lines here that you don't want to send  ####################################")
                            End With

                            With cmbReadJobticketVar2
                                .Items.Add("***** Read JobTicket Var2 *****")
                                .Items.Add("***************************************")
                            End With

                            With cmbReadJobticketVar3
                                .Items.Add("***** Read JobTicket Var3 *****")
                                .Items.Add("***************************************")
                            End With

                            With cmbReadJobticketVar4
                                .Items.Add("***************************************")
                                .Items.Add("***** Read JobTicket Var4 *****")
                            End With

                            cmbReadJobticketVar4.Items.Add("##########   fill in lines here that you don't want to send  ####################################")
                            With cmbReadJobticketVar5
                                .Items.Add("***** You can find the job ticket var name back on the application server **")
                            End With

                            ' Visible is set from the same first value that is split below,
                            ' converted to Boolean.
                            pageSendFile.Visible = (gDatabase("File").LoadTXTFile(0, 0, txtJobTicket.Text, Nothing, Nothing).Values.Item(0).Item(0))


                            Dim strLine As String
                            ' The text is split on line breaks, one line per entry. Blank lines
                            ' give empty tokens, which the next check skips.
                            For Each strLine In Regex.Split(CStr(gDatabase("File").LoadTXTFile(0, 0, txtJobTicket.Text, Nothing, Nothing).Values.Item(0).Item(0) & ""), "\r?\n")
                                ' Appending "" before CStr turns a Nothing value into a single
                                ' empty token, which this test drops.
                                If strLine <> "" Then


                                    ' Index 2 takes the third space-separated word, so each
                                    ' non-empty line needs at least two spaces. For "set var
                                    ' jobName" the entry is "jobName". A shorter line throws
                                    ' IndexOutOfRangeException, which ends the import in the outer
                                    ' Catch after Finally has closed the handle. The remove and
                                    ' interactive combos get no entries in this branch.
                                    cmbReadTicketVar1.Items.Add((Split(strLine, " ")(2)))
                                    cmbReadJobticketVar2.Items.Add(Split(strLine, " ")(2))
                                    cmbReadJobticketVar3.Items.Add(Split(strLine, " ")(2))
                                    cmbReadJobticketVar4.Items.Add(Split(strLine, " ")(2))
                                    cmbReadJobticketVar5.Items.Add(Split(strLine, " ")(2))
                                    cmbWriteJobticketVar1.Items.Add(Split(strLine, " ")(2))
                                    cmbWriteJobticketVar2.Items.Add(Split(strLine, " ")(2))
                                    cmbWriteJobticketVar3.Items.Add(Split(strLine, " ")(2))
                                    cmbWriteJobticketVar4.Items.Add(CStr(Split(strLine, " ")(2)))
                                    cmbWriteJobticketVar5.Items.Add(Split(strLine, " ")(2))
                                End If
                            Next

                        End If
                    End If
                    Finally
                    dbCloseHandle(dataPresetSharepoint)
                    End Try

                End If
            End If

            'get back the previous data

            If Me.cmbReadTicketVar1.Items.Contains(ReadTicketVal(1)) = True Then
                cmbReadTicketVar1.Text = ReadTicketVal(1)
            End If

            If Me.cmbReadJobticketVar2.Items.Contains(ReadTicketVal(2)) = True Then
                cmbReadJobticketVar2.Text = ReadTicketVal(2)
            End If

            If Me.cmbReadJobticketVar3.Items.Contains(ReadTicketVal(3)) = True Then
                cmbReadJobticketVar3.Text = ReadTicketVal(3)
            End If

            If Me.cmbReadJobticketVar4.Items.Contains(ReadTicketVal(4)) = True Then
                cmbReadJobticketVar4.Text = ReadTicketVal(4)
            End If

            If Me.cmbReadJobticketVar5.Items.Contains(ReadTicketVal(5)) = True Then
                cmbReadJobticketVar5.Text = ReadTicketVal(5)
            End If

            If Me.cmbWriteJobticketVar1.Items.Contains(WriteTicketVal(1)) = True Then
                cmbWriteJobticketVar1.Text = WriteTicketVal(1)
            End If


            If Me.cmbWriteJobticketVar2.Items.Contains(WriteTicketVal(2)) = True Then
                cmbWriteJobticketVar2.Text = WriteTicketVal(2)
            End If
            If Me.cmbWriteJobticketVar3.Items.Contains(WriteTicketVal(3)) = True Then
                cmbWriteJobticketVar3.Text = WriteTicketVal(3)
            End If
            If Me.cmbWriteJobticketVar4.Items.Contains(WriteTicketVal(4)) = True Then
                cmbWriteJobticketVar4.Text = WriteTicketVal(4)
            End If
            If Me.cmbWriteJobticketVar5.Items.Contains(WriteTicketVal(5)) = True Then
                cmbWriteJobticketVar5.Text = WriteTicketVal(5)
            End If

            ' The remove combos are filled only by the file branch, so after a database import
            ' these checks can match only an empty saved text.
            If Me.cmbRemoveVar1.Items.Contains(RemoveVal(1)) = True Then
                cmbRemoveVar1.Text = RemoveVal(1)


            End If
            If Me.cmbRemoveVar2.Items.Contains(RemoveVal(2)) = True Then
                cmbRemoveVar2.Text = RemoveVal(2)

            End If
            If Me.cmbRemoveVar3.Items.Contains(RemoveVal(3)) = True Then
                cmbRemoveVar3.Text = RemoveVal(3)
            End If
            If Me.cmbRemoveVar4.Items.Contains(RemoveVal(4)) = True Then
                cmbRemoveVar4.Text = RemoveVal(4)
            End If
            If Me.cmbRemoveVar5.Items.Contains(RemoveVal(5)) = True Then
                cmbRemoveVar5.Text = RemoveVal(5)
            End If

            ' Unlike the other combos, the interactive variable's text is written back whether or
            ' not the new list holds it.
            Me.cmbInteractiveVariable.Text = varName

        Catch ex As Exception
            ' Any failure, such as a read error or a database line with too few words, is reported
            ' here and not rethrown, so callers see only the Boolean result.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function
End Class
