' Connects to a POP mail server using settings read by position from a string array, walks every
' message on the server and keeps those whose sender or subject matches a configured regular
' expression. For each kept message it picks or creates an output folder and builds a header
' block. MimeDecode then extracts the body text and, if enabled, the attachments. The result can
' be appended to a numbered file, and the message can be deleted from the server. Module-level
' fields carry each message's state between RunPOPreceiveMail, the recursive MimeDecode and the
' OnHeader handler, so they are reset for each message before Retrieve.
Imports nsoftware.IPWorks
Imports System.Text.RegularExpressions
Imports System.IO

Module modPOPreceiveMail

       ''' <summary>
       ''' Declared WithEvents so the OnConnectionStatus and OnHeader handlers below receive this
       ''' object's events; each run assigns a new Pop.
       ''' </summary>
       Private WithEvents lPOP As Pop
	''' <summary>
	''' strHeader and strMessage hold the current message's header block and body text; the loop
	''' clears them, and OnHeader and MimeDecode fill them.
	''' </summary>
	Private strHeader As String
	Private strMessage As String
	Private bIncludeHeader As Boolean
	Private bSaveAttachments As Boolean
	''' <summary>
	''' Folder for the current message, also read by MimeDecode and AttachmentPath when placing
	''' attachments.
	''' </summary>
	Private strOutputdir As String

       ''' <summary>
       ''' Data is read by position: 1 server, 2 timeout, 3 user, 4 password, 5 file name prefix, 6
       ''' output folder, 7 save flag, 8 folder mode, 9 attachment flag, 10 delete mode, 11 header
       ''' flag, 12 and 13 sender and subject patterns.
       ''' </summary>
       Friend Sub RunPOPreceiveMail(ByVal Data() As String, ByVal orgData() As String)
           Try
               Dim i As Integer
               Dim h As Integer
               Dim writer As StreamWriter
               Dim messagesummary As String
               Dim ict As Integer
               Dim received As Integer
               Dim messageCount As Integer

               received = 0
               lPOP = New Pop

               LogMessage(POP2 & Data(1) & POP3, LogMessageEnum.eNormal, gAutoLog, False)
               LogMessage(POP10 & Data(3) & POP11, LogMessageEnum.eNormal, gAutoLog, False)

               'POP Parameters
               ' The dialog stores a checked box as "¶".
               bIncludeHeader = (Data(11) = "¶")
               bSaveAttachments = (Data(9) = "¶")

               'Main Instructions
               With (lPOP)
                   .Config(POP7)
                   .Disconnect()

                   .MailServer = Data(1)
                   ' CInt throws on a non-numeric timeout, which ends the run in the outer
                   ' handler.
                   .Timeout = CInt(Data(2))
                   .User = Data(3)
                   .Password = Data(4)

                   .Connect()
                   LogMessage(BRANONIX9, LogMessageEnum.eNormal, gAutoLog, False)

                   'Begin POP routine
                   .MaxLines = 0 '0 = No max
                   messageCount = .MessageCount

                   ' POP message numbers start at 1; under POP3, Delete only marks a message until
                   ' the session ends, so numbering stays stable during the loop.
                   For i = 1 To messageCount
                       Dim ok As Boolean = False
                       ' Cleared before Retrieve, because header events raised while the message
                       ' is retrieved append to strHeader.
                       strHeader = ""
                       strMessage = ""

                       .MessageNumber = i

                       .Retrieve()

                       ' The two filters combine as OR: a match on either pattern keeps the
                       ' message, and with both patterns empty no message is kept or counted. An
                       ' invalid pattern throws and aborts the whole run.
                       If Data(12) <> "" Then
                           If Regex.IsMatch(.MessageFrom, Data(12)) Then ok = True
                       End If

                       If Data(13) <> "" Then
                           If Regex.IsMatch(.MessageSubject, Data(13)) Then ok = True
                       End If

                       If ok Then

                           messagesummary = ""
                           ict = 1

                           ' In per-message folder mode, numbered folder names are probed from 1
                           ' upward until one does not exist; if the first two exist, ict ends at
                           ' 3. ict then seeds the file numbering below.
                           If Data(8) = POP9 Then
                               strOutputdir = Data(6) & POP5 & ict.ToString()

                               Do Until System.IO.Directory.Exists(strOutputdir) = False
                                   ict += 1
                                   strOutputdir = Data(6) & POP6 & ict.ToString()
                               Loop
                           Else
                               strOutputdir = Data(6)
                           End If

                           If (Not System.IO.Directory.Exists(strOutputdir)) Then
                               System.IO.Directory.CreateDirectory(strOutputdir)
                               LogMessage(ERROR03 & " " & strOutputdir & " " & ERROR04, LogMessageEnum.eNormal, gAutoLog, False)
                           End If

                           ' Rebuilds header text from the parsed header list so MimeDecode can
                           ' read the entity's content type from it.
                           For h = 0 To .MessageHeaders.Count - 1
                               If .MessageHeaders(h).Field.Length > 0 Then
                                   messagesummary = messagesummary & .MessageHeaders(h).Field & BRANONIX10
                               End If
                               messagesummary = messagesummary & BRANONIX7 & .MessageHeaders(h).Value & vbNewLine
                           Next

                           'Process headers
                           If bIncludeHeader = True Then
                               ' With the header flag set, the full summary replaces anything
                               ' OnHeader collected; otherwise the collected fields plus a Cc line
                               ' are kept.
                               strHeader = messagesummary
                           Else
                               If .MessageCc <> "" Then
                                   strHeader = strHeader & POP1 & .MessageCc & ">" & vbNewLine
                               End If
                           End If

                           ' The return value is ignored; if decoding fails, strMessage stays
                           ' empty and the raw message text is used below.
                           MimeDecode(messagesummary, .MessageText)

                           'Assign message text for non-mime messages.
                           If strMessage = "" Then
                               strMessage = .MessageText
                           End If

                           'strHeader is used later in writing the output file
                           If strHeader <> "" Then
                               ' Adds a blank line separating the header block from the body.
                               strHeader = strHeader & vbNewLine
                           End If

                           'Save to file
                           If Data(7) = "¶" Then
                               'Check if file already exists; 
                               Dim name As String = Data(5) & ict.ToString() & BRANONIX0
                               ' Numbering continues from ict, so if the prefix with 1 and 2
                               ' already exists, the file gets 3. The writer appends, using the
                               ' platform default encoding.
                               Do Until System.IO.File.Exists(strOutputdir & BRANONIX1 & name) = False
                                   ict += 1
                                   name = Data(5) & ict.ToString() & BRANONIX2
                               Loop

                               writer = New StreamWriter(strOutputdir & BRANONIX3 & name, True, System.Text.Encoding.Default)
                               writer.Write(strHeader & strMessage)
                               writer.Close()

                           End If

                           ' Runs only after the file is written; an exception while saving
                           ' reaches the outer handler first, so the message is not deleted.
                           If Data(10) = BRANONIX5 Then

                               .Delete()

                               LogMessage(POP12, LogMessageEnum.eNormal, gAutoLog, False)

                           End If

                           ' Counts every kept message, whether or not it was saved or deleted.
                           received += 1

                       End If
                   Next i

                   If received = 0 Then
                       LogMessage(BRANONIX11, LogMessageEnum.eNormal, gAutoLog, False)
                   ElseIf received = 1 Then
                       LogMessage(BRANONIX13, LogMessageEnum.eNormal, gAutoLog, False)
                   Else
                       LogMessage(BRANONIX14 & received.ToString() & BRANONIX12, LogMessageEnum.eNormal, gAutoLog, False)
                   End If

                   'Cleanup
                   .Disconnect()
               End With

           Catch ex As Exception
               ' Any failure stops the remaining messages; the error is always logged, and a
               ' disconnect is attempted with its own errors ignored.
               LogMessage(ERRORCALL & " " & gCommandName & " - " & ex.Message, LogMessageEnum.eError, True, False)
               If lPOP IsNot Nothing Then
                   Try
                       lPOP.Disconnect()
                   Catch
                   End Try
               End If
           End Try

	End Sub

       ''' <summary>
       ''' Decodes one MIME entity, recursing into nested parts, and sets strMessage from the first
       ''' matching unnamed text part and saves named parts as attachments. Returns False when
       ''' decoding or saving fails; results already written to module state remain.
       ''' </summary>
       Private Function MimeDecode(ByVal EntityHeaders As String, ByVal Entity As String) As Boolean

           Dim m As New Mime

           m.MessageHeadersString = EntityHeaders

           m.Message = Entity

           Try

               ' A decode failure returns before any module state is touched.
               m.DecodeFromString()

           Catch ex As Exception

               'MIME decoding failed.
               Return False

           End Try

           Try

               Dim x As Integer
               For x = 0 To m.Parts.Count - 1
                   'Sub MIME part
                   If LCase(m.Parts(x).ContentType).StartsWith(BRANONIX15) Then
                       ' Nested parts are decoded first, so a body found inside them takes
                       ' precedence over later parts at this level.
                       MimeDecode(m.Parts(x).Headers, m.Parts(x).DecodedString)
                   End If

                   'save the message

                   'this will work for most but not all

                   If strMessage = "" And m.Parts(x).Filename = "" And LCase(m.Parts(x).ContentType) = BRANONIX16 Then
                       ' The empty check lets only the first matching part set strMessage; named
                       ' parts are treated as attachments instead.
                       Dim s As String = LCase(m.Parts(x).ContentTypeAttr)
                       Dim i As Integer = s.IndexOf(BRANONIX17)

                       If i = -1 Then
                           strMessage = m.Parts(x).DecodedString
                       Else

                           ' After skipping the matched prefix, a remainder such as "utf-8";
                           ' format=flowed is cut at the semicolon, and the quotes are stripped,
                           ' giving utf-8.
                           i = i + BRANONIX18.Length

                           Dim charset As String = s.Substring(i)

                           'need to find the charset here
                           i = charset.IndexOf(";")

                           If i <> -1 Then
                               charset = charset.Substring(0, i)
                           End If

                           charset = Trim(charset.Replace("""", ""))

                           ' An unknown charset name makes GetEncoding throw; this is caught
                           ' below, and the remaining parts of this entity are skipped.
                           strMessage = System.Text.Encoding.GetEncoding(charset).GetString(m.Parts(x).DecodedStringB)

                       End If
                   End If

                   'save the file if required.
                   If m.Parts(x).Filename <> "" And bSaveAttachments = True Then
                       ' A Nothing result from AttachmentPath skips the part without any log
                       ' entry.
                       Dim target As String = AttachmentPath(m.Parts(x).Filename)
                       If target IsNot Nothing Then
                           Dim stem As String = Path.Combine(Path.GetDirectoryName(target), Path.GetFileNameWithoutExtension(target))
                           Dim ext As String = Path.GetExtension(target)
                           Dim n As Integer = 1
                           ' If report.pdf exists, report(1).pdf is tried next, then
                           ' report(2).pdf, until a free name is found.
                           Do While File.Exists(target)
                               target = stem & "(" & n.ToString() & ")" & ext
                               n += 1
                           Loop
                           Dim attachmentName As String = Path.GetFileName(target)
                           ' Moves the decoded file to the free name found above.
                           Rename(m.Parts(x).DecodedFile, target)
                           LogMessage(POP5 & " " & attachmentName & POP0 & strOutputdir & BRANONIX8 & attachmentName & ".", LogMessageEnum.eNormal, gAutoLog, False)
                       End If
                   End If
               Next x

               Return True

           Catch ex As Exception

               'Save decode failed.
               If ex.Message.Trim() <> "" Then
                   ' Errors with a blank message are not logged, but False is still returned.
                   LogMessage(POP4 & ex.Message, LogMessageEnum.eError, True, False)
               End If

               Return False

           End Try

       End Function

       ''' <summary>
       ''' Resolves where an attachment would be written and returns it only if it lies strictly
       ''' inside the output folder, otherwise Nothing. GetFileName drops any directory part of the
       ''' supplied name.
       ''' </summary>
       Private Function AttachmentPath(ByVal fileName As String) As String
           Dim baseDir As String = Path.GetFullPath(strOutputdir)
           ' The trailing separator keeps a sibling folder such as out2 from passing the prefix
           ' test for out.
           If Not baseDir.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
               baseDir = baseDir & Path.DirectorySeparatorChar
           End If
           Dim target As String = Path.GetFullPath(strOutputdir & BRANONIX1 & Path.GetFileName(fileName))
           ' The length test rejects a result equal to the folder itself, as from an empty name; a
           ' name of .. resolves to the parent and fails the prefix test.
           If target.Length > baseDir.Length AndAlso target.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
               Return target
           End If
           Return Nothing
       End Function

       Private Sub lPOP_OnConnectionStatus(ByVal sender As Object,
                       ByVal e As PopConnectionStatusEventArgs) Handles lPOP.OnConnectionStatus
           LogMessage(BRANONIX4 & e.ConnectionEvent & BRANONIX6 & e.Description, LogMessageEnum.eNormal, gAutoLog, False)
       End Sub

       Private Sub lPOP_OnHeader(ByVal sender As Object,
                   ByVal e As PopHeaderEventArgs) Handles lPOP.OnHeader
           ' Exceptions are swallowed so that a bad header does not interrupt retrieval.
           Try
               If bIncludeHeader <> True Then

                   ' Field names are upper-cased, so differences in case do not affect which
                   ' header fields are collected.
                   Select Case UCase(e.Field)

                       Case BRANONIX21
                           strHeader = strHeader & BRANONIX19 & e.Value & BRANONIX20
                       Case BRANONIX22
                           strHeader = strHeader & BRANONIX23 & e.Value & BRANONIX24
                       Case BRANONIX25
                           strHeader = strHeader & BRANONIX26 & e.Value & BRANONIX27

                   End Select

               End If

           Catch ex As Exception

           End Try

	End Sub

End Module
