' Edits a job ticket text file line by line, locating the line for a named value with a regular
' expression built around the variable name. Write, remove and the blank-line cleanup share one
' pattern: stream the ticket into a sibling file whose path is the ticket path plus a suffix,
' rewrite or filter lines on the way, then copy that file back over the ticket and delete it. Add
' instead scans for an existing match, appends only when none is found, and then runs the cleanup.
' Non-interactive calls report through LogMessage, and interactive calls show errors in a message
' box.
Imports JalraTec.modCommonAll
Imports JalraTec.modManagerCommon

Partial Public Class frmCommandJobTicket
    Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

    ''' <summary>
    ''' Replaces every line matching VarName with VarName, a separator and VarValue, and keeps all
    ''' other lines in order. If no line matches, nothing is added; the ticket is only rewritten
    ''' without the skipped lines, so names that may be absent need TicketAddValue. A missing ticket
    ''' file makes the call do nothing.
    ''' </summary>
    Friend Sub TicketWriteValue(ByVal JobticketFile As String, ByVal VarName As String, ByVal VarValue As String, Optional ByVal bInteractive As Boolean = False)
        Dim sReader As String
        ' The whole body runs only when this check returns True. Otherwise the call does nothing
        ' and reports nothing.
        If (esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.e43h13kh9(420)) Then
            Try
                If System.IO.File.Exists(JobticketFile) = True Then
                    Dim sFileOut As String
                    ' The output file sits next to the ticket. The writer below opens it with
                    ' append False, so a leftover file at that path is overwritten.
                    sFileOut = JobticketFile & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111908)


                    Using FileReader As System.IO.StreamReader = New System.IO.StreamReader(JobticketFile, System.Text.Encoding.Default)
                        Using FileWriter As System.IO.StreamWriter = New System.IO.StreamWriter(sFileOut, False, System.Text.Encoding.Default)
                            While (FileReader.EndOfStream <> True)
                                sReader = FileReader.ReadLine
                                ' Lines whose trimmed text equals this string are dropped rather
                                ' than copied. The rewrite therefore also compacts the file.
                                If sReader.Trim <> esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111912) Then
                                    ' VarName is spliced into the pattern without escaping, so a
                                    ' name containing characters such as '.' or '*' acts as regex
                                    ' syntax and can match other lines. Every matching line is
                                    ' replaced, not just the first.
                                    If System.Text.RegularExpressions.Regex.IsMatch(sReader, esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111920) + VarName + esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111926)) Then 'if this line is our variable
                                        FileWriter.WriteLine(VarName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111932) & VarValue) 'write the new variable
                                        If bInteractive = False Then
                                            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111938) & VarName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111960) & VarValue, LogMessageEnum.eNormal, gAutoLog)
                                        End If
                                    Else
                                        FileWriter.WriteLine(sReader) 'write the existing line
                                    End If

                                End If
                            End While
                        End Using
                    End Using

                    ' Both Using blocks have closed by this point, which releases the handles that
                    ' Copy needs. If Copy throws, the output file stays on disk and the ticket
                    ' keeps its old content.
                    System.IO.File.Copy(sFileOut, JobticketFile, True)
                    System.IO.File.Delete(sFileOut)

                End If
            Catch ex As Exception
                ' Errors are shown to the user in interactive mode. Otherwise they always go to the log,
                ' even when gAutoLog is off.
                If bInteractive = False Then
                    LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111970) & ex.Message, LogMessageEnum.eError, True)
                Else
                    System.Windows.Forms.MessageBox.Show(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(111970) & ex.Message)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Appends a line for VarName only when no existing line matches the name pattern, so repeated
    ''' calls do not create duplicates. The whole file is scanned before any write. The ticket is
    ''' then reopened for appending, and RemoveEmptyLines rewrites it afterwards.
    ''' </summary>
    Friend Sub TicketAddValue(ByVal JobticketFile As String, ByVal VarName As String, ByVal VarValue As String, Optional ByVal bInteractive As Boolean = False)
        Dim sReader As String
        ' The body runs only when this check returns True.
        If (esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.e43h13kh9(424)) Then
            Try
                If System.IO.File.Exists(JobticketFile) = True Then
                    Using FileReader As System.IO.StreamReader = New System.IO.StreamReader(JobticketFile, System.Text.Encoding.Default)
                        While (FileReader.EndOfStream <> True)
                            sReader = FileReader.ReadLine
                            If System.Text.RegularExpressions.Regex.IsMatch(sReader, esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112036) + VarName + esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112042)) Then 'if this line is our variable
                                ' In interactive mode an existing match is skipped without any
                                ' message.
                                If bInteractive Then
                                Else
                                    LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112048) & VarName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112152), LogMessageEnum.eWarning, gAutoLog)
                                End If ' we'd better not add it a second time.
                                ' Exit Sub inside the Using would dispose the reader anyway, so
                                ' this Close only releases it earlier. The ticket is left
                                ' untouched.
                                FileReader.Close()
                                Exit Sub
                            End If
                        End While
                    End Using

                    ' Opened with append True, so the new line goes after the current last line.
                    ' The read handle from the scan is already closed at this point.
                    Using FileWriter As System.IO.StreamWriter = New System.IO.StreamWriter(JobticketFile, True, System.Text.Encoding.Default)
                        FileWriter.WriteLine(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112158) + VarName + esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112166) + VarValue) 'write the new variable
                        If bInteractive = False Then
                            LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112172) & VarName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112190) & VarValue, LogMessageEnum.eNormal, gAutoLog)
                        End If
                    End Using
                    ' Rewrites the ticket once more through a temporary file. Its errors are
                    ' caught inside RemoveEmptyLines, so they never reach the handler below.
                    RemoveEmptyLines(JobticketFile, bInteractive)
                End If
            Catch ex As Exception
                If bInteractive = False Then
                    LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112200) & ex.Message, LogMessageEnum.eError, True)
                Else
                    System.Windows.Forms.MessageBox.Show(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112200) & ex.Message)
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Drops every line that matches VarName and copies all others, logging once for each dropped
    ''' line. If the name is absent, the content changes only by the lines that the blank filter
    ''' removes.
    ''' </summary>
    Friend Sub TicketRemoveValue(ByVal JobticketFile As String, ByVal VarName As String, Optional ByVal bInteractive As Boolean = False)
        Dim sReader As String
        ' The sense here is the reverse of the two methods above: a True result makes the call
        ' return at once.
        If (esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.e43h13kh9(428)) Then
            Exit Sub
        End If
        Try

            If System.IO.File.Exists(JobticketFile) = True Then
                Dim sFileOut As String
                sFileOut = JobticketFile & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112262)


                Using FileReader As System.IO.StreamReader = New System.IO.StreamReader(JobticketFile, System.Text.Encoding.Default)
                    Using FileWriter As System.IO.StreamWriter = New System.IO.StreamWriter(sFileOut, False, System.Text.Encoding.Default)
                        While (FileReader.EndOfStream <> True)
                            sReader = FileReader.ReadLine
                            ' Lines whose trimmed text equals this string are neither copied nor
                            ' tested against the pattern.
                            If sReader.Trim <> esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112266) Then
                                If System.Text.RegularExpressions.Regex.IsMatch(sReader, esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112274) + VarName + esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112280)) = False Then 'if this line is not our variable
                                    FileWriter.WriteLine(sReader) 'write the existing line
                                Else
                                    If bInteractive = False Then
                                        LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112286) & VarName, LogMessageEnum.eNormal, gAutoLog)
                                    End If
                                End If
                            End If
                        End While
                    End Using
                End Using

                ' Same copy-back and delete step as in TicketWriteValue, run after both streams
                ' are closed. A failure before Delete leaves the output file behind.
                System.IO.File.Copy(sFileOut, JobticketFile, True)
                System.IO.File.Delete(sFileOut)
            End If
        Catch ex As Exception
            If bInteractive = False Then
                LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112310) & ex.Message, LogMessageEnum.eError, True)
            Else
                System.Windows.Forms.MessageBox.Show(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112310) & ex.Message)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Copies every line except those whose trimmed text equals the compared string, using the same
    ''' temporary-file swap. Errors are logged only in non-interactive mode; in interactive mode
    ''' they are caught and dropped without any message.
    ''' </summary>
    Private Sub RemoveEmptyLines(ByVal JobticketFile As String, ByVal bInteractive As Boolean)
        Dim sReader As String
        ' Returns at once when this check is True, leaving the ticket as TicketAddValue wrote it.
        If (esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.e43h13kh9(432)) Then
            Exit Sub
        End If
        Try
            If System.IO.File.Exists(JobticketFile) = True Then
                Dim sFileOut As String
                ' The suffix differs from the one in TicketAddValue's caller only by its string
                ' call, and the file is again placed beside the ticket.
                sFileOut = JobticketFile & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112378)

                Using FileReader As System.IO.StreamReader = New System.IO.StreamReader(JobticketFile, System.Text.Encoding.Default)
                    Using FileWriter As System.IO.StreamWriter = New System.IO.StreamWriter(sFileOut, False, System.Text.Encoding.Default)
                        While (FileReader.EndOfStream <> True)
                            sReader = FileReader.ReadLine
                            If (sReader.Trim = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112382)) Then ' it's blank, skip it
                            Else
                                FileWriter.WriteLine(sReader) 'write the existing line
                            End If
                        End While
                    End Using
                End Using

                ' Copy overwrites the ticket in place, then the output file is removed. If either
                ' step throws, the handler below only logs the error, in non-interactive mode.
                System.IO.File.Copy(sFileOut, JobticketFile, True)
                System.IO.File.Delete(sFileOut)
            End If
        Catch ex As Exception
            If bInteractive = False Then
                LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(112390) & ex.Message, LogMessageEnum.eError, True)
            End If
        End Try
    End Sub


End Class
