' Downloads mail from an IMAP mailbox and saves selected messages as text files and their
' attachments to disk, then marks each handled message seen or deleted. RunIMAPreceiveMail drives
' the session: a range fetch over all messages lets the OnMessageInfo handler fill gMessages with
' header summaries, then each message is fetched singly so OnMessagePart can attach file parts to
' the current lMessage. MimeDecode walks the MIME tree and leaves the first plain-text body in
' strMessage. The handlers and the decoder communicate only through the module fields, so the loop
' must set lMessage and clear strMessage before each single-message fetch and decode.
Option Strict Off
Option Explicit On

Module modIMAPreceiveMail
    ''' <summary>
    ''' Declared WithEvents so the Handles subs below receive its connection, message-info and
    ''' message-part events; replaced by a new instance on every run.
    ''' </summary>
    Private WithEvents lIMAP As nsoftware.IPWorks.Imap
    ''' <summary>
    ''' Header summaries for the mailbox, one per message, appended by lIMAP_OnMessageInfo during
    ''' the range fetch; an entry's position equals its intSet.
    ''' </summary>
    Private gMessages As New Collection
    ''' <summary>
    ''' The message the main loop is working on; lIMAP_OnMessagePart adds attachments to it, so it
    ''' must point at the right message before that message is fetched singly.
    ''' </summary>
    Private lMessage As clsMessage
    ''' <summary>
    ''' Decoded plain-text body filled by MimeDecode; empty means no text/plain part was decoded and
    ''' the raw message text is used instead.
    ''' </summary>
    Private strMessage As String

    ''' <summary>
    ''' One mailbox message: header fields from the range fetch, the report text built in the loop,
    ''' and its attachments.
    ''' </summary>
    Private Class clsMessage
        ''' <summary>
        ''' IMAP sequence number, used as the MessageSet for the per-message fetches.
        ''' </summary>
        Public intSet As Integer
        Public strID As String
        Public strSubject As String
        Public strFrom As String
        Public strTo As String
        Public strDate As String
        Public intSize As Integer
        ''' <summary>
        ''' Report written to the .txt file: banner, recipients, subject, date, then body.
        ''' </summary>
        Public strText As String
        Public colAttachments As New Collection
    End Class
    ''' <summary>
    ''' A named message part to be saved: its part id for FetchMessagePart and the bare file name.
    ''' </summary>
    Private Class clsAttachment
        Public strPartID As String
        Public strFilename As String
    End Class


    ''' <summary>
    ''' Data holds the settings by index: 1–3 server, user, password; 4 mailbox; 5 file name prefix;
    ''' 6 target folder; 7 save text; 8 unread only; 9 numbered subfolder per message; 10 save
    ''' attachments; 11 delete ("True") or mark seen ("False"); 12 timeout; 13–15 regex patterns for
    ''' from, sender and subject.
    ''' </summary>
    Friend Sub RunIMAPreceiveMail(ByVal Data As String(), ByVal orgData As String())
        Try
            Dim blnWork As Boolean
            Dim strFileName As String
            Dim strFileFolder As String
            Dim intFileFolderCounter As Integer
            Dim intI As Integer
            Dim streamWriter As System.IO.StreamWriter
            Dim lAttachment As clsAttachment
            Dim intMailCount As Integer
            Dim rMessageRecipient As nsoftware.IPWorks.MessageRecipient

            blnWork = False
            strFileName = ""
            strFileFolder = ""
            ' Shared counter for subfolder numbers and file names; it only grows during a run, so
            ' later messages never reuse an earlier number.
            intFileFolderCounter = 1
            intMailCount = 0
            ' The list is module-wide, so each run starts it empty.
            gMessages = New Collection

            LogMessage("Connect to imap server '" & Data(1) & "'", LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage("      with user '" & Data(2) & "'", LogMessageEnum.eNormal, gAutoLog, False)

            lIMAP = New nsoftware.IPWorks.Imap

            With lIMAP
                .Config("KeepTempFile=true")
                .Disconnect()
                ' CInt throws on a non-numeric value, which the outer Catch logs, ending the run
                ' before connecting.
                .Timeout = CInt(Data(12))
                .MailServer = Data(1)
                .User = Data(2)
                .Password = Data(3)
                .Connect()
                .Mailbox = Data(4)
                .SelectMailbox()

                LogMessage("Load messages from mailbox '" & Data(4) & "'", LogMessageEnum.eNormal, gAutoLog, False)

                If .MessageCount > 0 Then
                    'Get message headers to list
                    .MessageSet = "1:" & .MessageCount.ToString
                    .FetchMessageInfo()
                    ' The loop variable is the module field lMessage, so the event handlers see
                    ' the current message.
                    For Each lMessage In gMessages
                        blnWork = False
                        strMessage = ""
                        ' A single number without a colon: OnMessageInfo now ignores its events
                        ' and OnMessagePart records attachments for this message instead.
                        .MessageSet = lMessage.intSet
                        .FetchMessageInfo()
                        .FetchMessageText()
                        .FetchMessageHeaders()

                        ' The dialog stores its check boxes as "True"/"False": "True" here takes
                        ' unread messages only, "False" all of them.
                        If (Data(8) = "True" And Not .MessageFlags.Contains("\Seen")) Or Data(8) = "False" Then

                            ' Check condition
                            If Data(13) <> "" Then
                                ' The three patterns are ORed: any one matching selects the
                                ' message, and an empty pattern is skipped. If all three are empty
                                ' blnWork stays False and no message is handled.
                                If System.Text.RegularExpressions.Regex.IsMatch(lMessage.strFrom, Data(13)) Then blnWork = True
                            End If
                            If Data(14) <> "" Then
                                If System.Text.RegularExpressions.Regex.IsMatch(.MessageSender, Data(14)) Then blnWork = True
                            End If
                            If Data(15) <> "" Then
                                If System.Text.RegularExpressions.Regex.IsMatch(lMessage.strSubject, Data(15)) Then blnWork = True
                            End If

                            If blnWork Then

                                Dim strTemp As String = ""
                                ' Rebuilds the raw header block as "Field: Value" lines so
                                ' MimeDecode can parse the body with its own headers; a header
                                ' with an empty field name contributes only its value.
                                For intI = 0 To .MessageHeaders.Count - 1
                                    If .MessageHeaders.Item(intI).Field.Length > 0 Then
                                        strTemp &= .MessageHeaders.Item(intI).Field & ": "
                                    End If
                                    strTemp &= "" & .MessageHeaders.Item(intI).Value & vbCrLf
                                Next
                                ' Fills strMessage as a side effect; it was cleared at the top of
                                ' the loop, so the previous message's body cannot carry over.
                                MimeDecode(strTemp, .MessageText)

                                lMessage.strText = "**************************** Nachricht von """ & lMessage.strFrom & """ ****************************"
                                Dim strTo As String = ""

                                ' Joins recipients as "Name <address>, " and then trims the
                                ' trailing separator; with no recipients strTo stays empty.
                                For Each rMessageRecipient In .MessageRecipients
                                    strTo = strTo & "" & rMessageRecipient.Name & " <" & rMessageRecipient.Address & ">, "
                                Next
                                If Right(strTo, 2) = ", " Then
                                    strTo = Left(strTo, strTo.Length - 2)
                                End If
                                lMessage.strText &= vbCrLf & "An: """ & strTo & """"
                                lMessage.strText &= vbCrLf & "Betreff: " & lMessage.strSubject & vbCrLf

                                lMessage.strText &= vbCrLf & "Datum: " & lMessage.strDate & vbCrLf & vbCrLf
                                lMessage.strText &= ""
                                ' Prefers the charset-decoded text/plain part and falls back to
                                ' the raw text when decoding failed or found none.
                                If strMessage <> "" Then
                                    lMessage.strText &= strMessage
                                Else
                                    lMessage.strText &= .MessageText
                                End If

                                ' Use folder for saving attachments and content?
                                If Data(9) = "True" Then
                                    ' Picks the first number not yet used as a folder, e.g. with
                                    ' folders 1 and 2 existing under Data(6), a counter of 1
                                    ' advances to 3 and the message goes to Data(6)\3.
                                    strFileFolder = Data(6) & "\" & intFileFolderCounter.ToString
                                    Do While System.IO.Directory.Exists(strFileFolder)
                                        intFileFolderCounter = intFileFolderCounter + 1
                                        strFileFolder = Data(6) & "\" & intFileFolderCounter.ToString
                                    Loop
                                Else
                                    strFileFolder = Data(6)
                                End If

                                If Not System.IO.Directory.Exists(strFileFolder) Then
                                    System.IO.Directory.CreateDirectory(strFileFolder)
                                    LogMessage("Folder '" & strFileFolder & "' created.", LogMessageEnum.eNormal, gAutoLog, False)
                                End If

                                ' Save message content
                                If Data(7) = "True" Then

                                    ' Get a unique file name
                                    strFileName = Data(5) & intFileFolderCounter.ToString & ".txt"
                                    ' The same counter continues, so in a just created numbered
                                    ' folder the file takes the folder's number, e.g. prefix
                                    ' "mail" gives "mail3.txt" in folder 3; an existing name bumps
                                    ' the counter further.
                                    Do While System.IO.File.Exists(strFileFolder & "\" & strFileName)
                                        intFileFolderCounter = intFileFolderCounter + 1
                                        strFileName = Data(5) & intFileFolderCounter.ToString & ".txt"
                                    Loop
                                    ' Write Message to file
                                    streamWriter = New System.IO.StreamWriter(strFileFolder & "\" & strFileName, True, System.Text.Encoding.Default)
                                    ' The writer is opened in append mode, though the name loop
                                    ' above already ensures the file is new.
                                    streamWriter.Write(lMessage.strText)
                                    streamWriter.Close()
                                End If

                                ' Get attachments
                                If Data(10) = "True" Then
                                    For Each lAttachment In lMessage.colAttachments
                                        ' Each attachment lands directly in the message's folder
                                        ' under its bare name, decoded because AutoDecodeParts is
                                        ' set before the fetch.
                                        .LocalFile = strFileFolder & "\" & lAttachment.strFilename
                                        .AutoDecodeParts = True
                                        .FetchMessagePart(lAttachment.strPartID)
                                        LogMessage("Save attachment '" & lAttachment.strFilename & "' to '" & strFileFolder & "\" & lAttachment.strFilename & "'.", LogMessageEnum.eNormal, gAutoLog, False)
                                    Next
                                End If

                                ' Set message flag? Without auto-delete ("False") it is marked seen;
                                ' with it ("True") marked deleted, and expunged below.
                                If Data(11) = "False" Then
                                    ' Any value of Data(11) other than "True" or "False" leaves
                                    ' the flags untouched.
                                    .AddMessageFlags("\Seen")
                                    LogMessage("Message flag set to 'seen'", LogMessageEnum.eNormal, gAutoLog, False)
                                ElseIf Data(11) = "True" Then
                                    .AddMessageFlags("\Deleted")
                                End If

                                ' Counts messages that passed both the unread filter and a
                                ' pattern, whether or not anything was written.
                                intMailCount = intMailCount + 1

                            End If
                        End If
                    Next

                    ' Delete E-mail
                    If Data(11) = "True" Then
                        ' Runs once after the loop, removing every message flagged \Deleted above
                        ' in one step.
                        .ExpungeMailbox()
                        LogMessage("Messages deleted.", LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                End If
                ' Also reached when the mailbox is empty, which reports that nothing was saved.
                If intMailCount = 0 Then
                    LogMessage("there is no information to save.", LogMessageEnum.eNormal, gAutoLog, False)
                ElseIf intMailCount = 1 Then
                    LogMessage("there is 1 message saved or handled.", LogMessageEnum.eNormal, gAutoLog, False)
                Else
                    LogMessage("there are " & intMailCount.ToString & " messages saved or handled.", LogMessageEnum.eNormal, gAutoLog, False)
                End If

                .Disconnect()
            End With

            Exit Sub
        Catch ex As Exception
            ' Any exception ends the whole run and skips the remaining messages; the disconnect
            ' attempt below swallows its own errors so this one stays the logged failure.
            LogMessage("Error while exceuting " & gCommandName & ". Error: " & ex.Message, LogMessageEnum.eError, True, False)
            If lIMAP IsNot Nothing Then
                Try
                    lIMAP.Disconnect()
                Catch
                End Try
            End If
        End Try
    End Sub
    Private Sub MimeDecode(ByVal EntityHeaders As String, ByVal Entity As String)
        Dim mim As New nsoftware.IPWorks.Mime
        mim.MessageHeadersString = EntityHeaders
        mim.Message = Entity
        Try
            mim.DecodeFromString()
        Catch
            ' An undecodable message leaves strMessage empty, so the caller falls back to the raw
            ' text.
            Exit Sub
        End Try

        Try
            Dim intI As Integer
            Dim strEntityHeaders As String
            Dim intPos As Integer
            Dim strCharset As String

            For intI = 0 To mim.Parts.Count - 1
                If LCase(mim.Parts.Item(intI).ContentType).StartsWith("message/") Then
                    ' Recursion happens before this part's own text/plain check, so an embedded
                    ' message's body can win over later parts.
                    MimeDecode(mim.Parts.Item(intI).Headers, mim.Parts.Item(intI).DecodedString)
                End If

                If strMessage = "" And LCase(mim.Parts.Item(intI).ContentType) = "text/plain" Then
                    strEntityHeaders = LCase(mim.Parts.Item(intI).ContentTypeAttr)
                    ' Extracts the charset from the lowercased attribute string, e.g.
                    ' charset="utf-8"; format=flowed becomes utf-8 after cutting at ";" and
                    ' removing quotes.
                    intPos = strEntityHeaders.IndexOf("charset=")
                    If intPos <> -1 Then
                        intPos = intPos + "charset=".Length
                        strCharset = strEntityHeaders.Substring(intPos)
                        intPos = strCharset.IndexOf(";")
                        If intPos <> -1 Then
                            strCharset = strCharset.Substring(0, intPos)
                        End If
                        strCharset = Trim(strCharset.Replace("""", ""))
                        ' An unknown charset name makes GetEncoding throw, which is logged below
                        ' and stops scanning the remaining parts.
                        strMessage = System.Text.Encoding.GetEncoding(strCharset).GetString(mim.Parts.Item(intI).DecodedStringB)
                    Else
                        strMessage = mim.Parts.Item(intI).DecodedString
                    End If
                End If

            Next
        Catch ex As Exception
            ' Exceptions with an empty message text are dropped without logging.
            If ex.Message.Trim() <> "" Then
                LogMessage("Error while decoding mime: " & ex.Message, LogMessageEnum.eError, True, False)
            End If
        End Try

    End Sub
    Private Sub lIMAP_OnConnectionStatus(ByVal sender As Object, ByVal e As nsoftware.IPWorks.ImapConnectionStatusEventArgs) Handles lIMAP.OnConnectionStatus
        ' Connection events are only logged.
        LogMessage("(S) connection status modified: Status=" & e.ConnectionEvent & ", Description=" & e.Description, LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
    Private Sub lIMAP_OnMessageInfo(ByVal sender As Object, ByVal e As nsoftware.IPWorks.ImapMessageInfoEventArgs) Handles lIMAP.OnMessageInfo
        Dim lNewMessage As clsMessage

        Try
            ' Only the range fetch builds the list; the per-message fetches raise this event too
            ' and must not add duplicates.
            If lIMAP.MessageSet.IndexOf(":") = -1 Then Exit Sub
            lNewMessage = New clsMessage
            ' Numbers entries by arrival, so entry k gets sequence number k as long as the server
            ' reports the range in ascending order.
            lNewMessage.intSet = gMessages.Count + 1

            lNewMessage.strID = e.MessageId
            lNewMessage.intSize = e.Size
            lNewMessage.strDate = e.MessageDate
            lNewMessage.strFrom = e.From
            lNewMessage.strSubject = e.Subject

            gMessages.Add(lNewMessage)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lIMAP_OnMessagePart(ByVal sender As Object, ByVal e As nsoftware.IPWorks.ImapMessagePartEventArgs) Handles lIMAP.OnMessagePart
        Dim lAttachment As clsAttachment

        Try
            ' Records only parts carrying a file name, and only during a single-message fetch,
            ' when lMessage is the message being processed.
            If lIMAP.MessageSet.IndexOf(":") = -1 And Not e.Filename = "" Then
                ' Keeps only the last path component, since the name is later joined to the target
                ' folder; names that are blank or only spaces and dots are skipped.
                Dim strPartFileName As String = System.IO.Path.GetFileName(e.Filename)
                If strPartFileName Is Nothing OrElse strPartFileName.Trim() = "" OrElse strPartFileName.Trim(" "c, "."c) = "" Then Exit Sub
                lAttachment = New clsAttachment
                lAttachment.strFilename = strPartFileName
                lAttachment.strPartID = e.PartId
                lMessage.colAttachments.Add(lAttachment)
            End If
        Catch ex As Exception
        End Try

    End Sub

End Module
