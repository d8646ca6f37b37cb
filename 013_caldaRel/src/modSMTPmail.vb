' Builds one email from a positional string array and sends it through SmtpClient, logging each
' stage. RunSMTPmail reads fixed slots of Data: sender name and address at 2 and 3, the To display
' name and list at 4 and 5, CC and BCC lists at 7 and 8, subject and body at 9 and 10, attachment
' paths at 11, server settings at 1 and 12 through 16, and format, priority, notification and
' address-check flags at 17 through 20. Address lists and attachment paths are split on one shared
' separator character. The message is filled in order, sent, and any exception on the way becomes
' one error log entry instead of reaching the caller.
Imports System.Net
Imports System.Net.Mail
Imports System.Text.RegularExpressions
''' <summary>
''' Holds no state of its own; everything the send needs arrives in the Data array, and logging goes
''' through LogMessage with the shared gAutoLog and gCommandName values.
''' </summary>
Module modSMTPmail

  ''' <summary>
  ''' Run the SMTPmail plugin.
  ''' </summary>
  Friend Sub RunSMTPmail(ByVal Data() As String, ByVal DataOrg() As String)
    ' The outer Try covers the whole run, so a short Data array, a malformed address rejected by
    ' MailAddress, a non-numeric port or timeout, a missing attachment file or a failed send all
    ' end in the Catch below. Data must hold at least 21 elements because slot 20 is read for
    ' every address check.
    Try

      ' ValidEmail is reused by every address check below, sender, To, CC and BCC alike, and each
      ' check overwrites it before it is read, so no result carries over from one address to the
      ' next.
      Dim ValidEmail As Boolean = False
      ' The address pattern is assembled from character codes and passed to Regex.IsMatch as is.
      ' It is only consulted when the checking flag in Data(20) selects checking.
      Dim emailRegex As String = ChrW(94) & _
                                 ChrW(91) & _
                                 ChrW(97) & _
                                 ChrW(45) & _
                                 ChrW(122) & _
                                 ChrW(48) & _
                                 ChrW(45) & _
                                 ChrW(57) & _
                                 ChrW(64) & _
                                 ChrW(46) & _
                                 ChrW(95) & _
                                 ChrW(43) & _
                                 ChrW(37) & _
                                 ChrW(92) & _
                                 ChrW(45) & _
                                 ChrW(93) & _
                                 ChrW(43) & _
                                 ChrW(91) & _
                                 ChrW(46) & _
                                 ChrW(97) & _
                                 ChrW(45) & _
                                 ChrW(122) & _
                                 ChrW(48) & _
                                 ChrW(45) & _
                                 ChrW(57) & _
                                 ChrW(92) & _
                                 ChrW(45) & _
                                 ChrW(93) & _
                                 ChrW(42) & _
                                 ChrW(92) & _
                                 ChrW(46) & _
                                 ChrW(91) & _
                                 ChrW(97) & _
                                 ChrW(45) & _
                                 ChrW(122) & _
                                 ChrW(92) & _
                                 ChrW(45) & _
                                 ChrW(93) & _
                                 ChrW(123) & _
                                 ChrW(50) & _
                                 ChrW(44) & _
                                 ChrW(52) & _
                                 ChrW(125) & _
                                 ChrW(36)

      ' The start line records the subject, the To display name and the raw To list before
      ' anything is validated, so it appears even when the run later stops on an invalid sender or
      ' a send failure.
      LogMessage(ChrW(83) & _
                 ChrW(77) & _
                 ChrW(84) & _
                 ChrW(80) & _
                 ChrW(32) & _
                 ChrW(32) & _
                 ChrW(32) & _
                 ChrW(32) & _
                 ChrW(32) & _
                 ChrW(32) & _
                 Data(9) & _
                 ChrW(32) & _
                 ChrW(97) & _
                 ChrW(116) & _
                 ChrW(116) & _
                 ChrW(97) & _
                 ChrW(99) & _
                 ChrW(104) & _
                 ChrW(109) & _
                 ChrW(101) & _
                 ChrW(110) & _
                 ChrW(116) & _
                 ChrW(115) & _
                 ChrW(32) & _
                 ChrW(40) & _
                 Data(4) & _
                 ChrW(44) & _
                 ChrW(32) & _
                 Data(5) & _
                 ChrW(41) & _
                 ChrW(46), LogMessageEnum.eNormal, gAutoLog, False)

      ' Using disposes the message on every exit path: the early Exit Sub for an invalid sender,
      ' an exception thrown inside, or normal completion after sending. Disposing the MailMessage
      ' also releases any attachment files opened further down.
      Using message As New MailMessage

        ' Address checking runs only when Data(20) equals a fixed two-character string. Any other
        ' value, including empty, sets ValidEmail to True without a match, leaving MailAddress to
        ' throw on anything it cannot parse, which then reaches the outer Catch.
        If Data(20) = ChrW(78) & _
                      ChrW(79) Then
          ' The sender address in Data(3) is checked on its own; Data(2) is only the display name
          ' and is never matched against the pattern.
          ValidEmail = Regex.IsMatch(Data(3), emailRegex)
        Else
          ValidEmail = True
        End If

        ' The sender is the only address whose rejection stops the run. Invalid To, CC and BCC
        ' entries are logged and skipped, and sending goes on with whatever remains.
        If ValidEmail = True Then
          '-----------------------------
          ' set the "from" on the email
          '-----------------------------
          Dim sender As New MailAddress(Data(3), Data(2))
          ' MailAddress pairs the address from Data(3) with the display name from Data(2); an
          ' empty display name simply leaves the address shown alone.
          message.From = sender
          '-----------------------------
        Else
          ' The rejected sender is written out with the warning level and True as the third
          ' argument, where the normal progress lines pass gAutoLog.
          LogMessage(ChrW(83) & _
                     ChrW(77) & _
                     ChrW(84) & _
                     ChrW(80) & _
                     ChrW(32) & _
                     ChrW(97) & _
                     ChrW(100) & _
                     ChrW(100) & _
                     ChrW(114) & _
                     ChrW(101) & _
                     ChrW(115) & _
                     ChrW(115) & _
                     ChrW(32) & _
                     ChrW(40) & _
                     Data(3) & _
                     ChrW(41) & _
                     ChrW(32) & _
                     ChrW(105) & _
                     ChrW(115) & _
                     ChrW(32) & _
                     ChrW(105) & _
                     ChrW(110) & _
                     ChrW(118) & _
                     ChrW(97) & _
                     ChrW(108) & _
                     ChrW(105) & _
                     ChrW(100) & _
                     ChrW(46), LogMessageEnum.eWarning, True, False)

          ' Leaving here sends nothing and skips the final success line, yet the Catch never runs,
          ' so the log holds a warning but no error entry for this run.
          Exit Sub
        End If

        ' set the subject
        message.Subject = Data(9)

        ' set the body
        message.Body = Replace(Replace(Data(10), _
                                       ChrW(92) & _
                                       ChrW(110), _
                                       ChrW(13) & _
                                       ChrW(10), 1, -1, vbBinaryCompare), _
                               ChrW(92) & _
                               ChrW(110) & _
                               ChrW(101) & _
                               ChrW(119) & _
                               ChrW(84), _
                               ChrW(13) & _
                               ChrW(10) & _
                               ChrW(84), 1, -1, vbBinaryCompare)

        ' An empty Data(5) gives no To entries, like the CC and BCC fields. A trailing separator
        ' yields an empty entry, which fails the pattern or, with checking off, throws.
        Dim me_to() As String = If(Data(5) <> "", Data(5).Split(ChrW(59)), New String() {})
        ' Declared outside the loop because For Each assigns into this existing variable; it holds
        ' the last To entry once the loop ends.
        Dim me_strTo As String

        ' Each entry of the split To list is checked and added on its own. Three entries with the
        ' middle one rejected give two To recipients and one warning.
        For Each me_strTo In me_to

          ' Same flag test as for the sender, repeated for every entry, so a run with checking off
          ' never calls the pattern.
          If Data(20) = ChrW(78) & _
                        ChrW(79) Then
            ValidEmail = Regex.IsMatch(me_strTo, emailRegex)
          Else
            ValidEmail = True
          End If

          If ValidEmail = True Then
            ' Every To recipient gets the same display name from Data(4), so a list of three
            ' addresses shows three recipients all labelled with that single name.
            Dim toAddress As New MailAddress(me_strTo, Data(4))
            ' If no entry survives here and the CC and BCC lists add none either, the message has
            ' no recipients at all, and SmtpClient.Send throws, which the outer Catch then logs.
            message.To.Add(toAddress)
          Else
            ' The warning names the rejected To entry; the loop then moves on without adding it.
            LogMessage(ChrW(83) & _
                       ChrW(77) & _
                       ChrW(84) & _
                       ChrW(80) & _
                       ChrW(32) & _
                       ChrW(97) & _
                       ChrW(100) & _
                       ChrW(100) & _
                       ChrW(114) & _
                       ChrW(101) & _
                       ChrW(115) & _
                       ChrW(115) & _
                       ChrW(32) & _
                       ChrW(40) & _
                       me_strTo & _
                       ChrW(41) & _
                       ChrW(32) & _
                       ChrW(105) & _
                       ChrW(115) & _
                       ChrW(32) & _
                       ChrW(105) & _
                       ChrW(110) & _
                       ChrW(118) & _
                       ChrW(97) & _
                       ChrW(108) & _
                       ChrW(105) & _
                       ChrW(100) & _
                       ChrW(46), LogMessageEnum.eWarning, True, False)
          End If

        Next

        ' An empty CC slot skips the whole block, so no split happens and no CC log line is
        ' written.
        If Data(7) <> "" Then
          ' loop thru addresses but first verify no invalids
          Dim me_CC As String = ""

          ' Unlike the To list, the CC list is split inline, and a trailing separator yields an
          ' empty entry that fails the pattern or, with checking off, makes MailAddress throw.
          For Each me_strCC As String In Data(7).Split(ChrW(59))

            ' Each CC entry is checked against the flag and pattern exactly like the To entries.
            If Data(20) = ChrW(78) & _
                          ChrW(79) Then
              ValidEmail = Regex.IsMatch(me_strCC, emailRegex)
            Else
              ValidEmail = True
            End If

            If ValidEmail = True Then
              ' CC recipients carry no display name; only the bare address from the list is used.
              Dim CCAddress As New MailAddress(me_strCC)
              message.CC.Add(CCAddress)

              ' me_CC collects only accepted addresses, each followed by the separator, so it can
              ' be logged afterwards as the list that actually went onto the message.
              me_CC = me_CC & me_strCC & ChrW(59)
            Else
              ' A rejected CC entry gets its own warning line and is left out of both message.CC
              ' and me_CC.
              LogMessage(ChrW(83) & _
                         ChrW(77) & _
                         ChrW(84) & _
                         ChrW(80) & _
                         ChrW(32) & _
                         ChrW(119) & _
                         ChrW(97) & _
                         ChrW(114) & _
                         ChrW(110) & _
                         ChrW(105) & _
                         ChrW(110) & _
                         ChrW(103) & _
                         ChrW(58) & _
                         ChrW(32) & _
                         ChrW(84) & _
                         ChrW(104) & _
                         ChrW(101) & _
                         ChrW(32) & _
                         ChrW(67) & _
                         ChrW(67) & _
                         ChrW(32) & _
                         ChrW(114) & _
                         ChrW(101) & _
                         ChrW(99) & _
                         ChrW(105) & _
                         ChrW(112) & _
                         ChrW(105) & _
                         ChrW(101) & _
                         ChrW(110) & _
                         ChrW(116) & _
                         ChrW(32) & _
                         ChrW(40) & _
                         me_strCC & _
                         ChrW(41) & _
                         ChrW(32) & _
                         ChrW(105) & _
                         ChrW(115) & _
                         ChrW(32) & _
                         ChrW(105) & _
                         ChrW(110) & _
                         ChrW(118) & _
                         ChrW(97) & _
                         ChrW(108) & _
                         ChrW(105) & _
                         ChrW(100) & _
                         ChrW(46), LogMessageEnum.eWarning, True, False)
            End If

          Next

          ' me_CC stays empty when every CC entry was rejected, and then no summary is logged, so
          ' the Substring below never sees an empty string.
          If me_CC <> "" Then
            me_CC = ChrW(67) & _
                    ChrW(67) & _
                    ChrW(32) & _
                    ChrW(116) & _
                    ChrW(104) & _
                    ChrW(101) & _
                    ChrW(32) & _
                    ChrW(109) & _
                    ChrW(101) & _
                    ChrW(115) & _
                    ChrW(115) & _
                    ChrW(97) & _
                    ChrW(103) & _
                    ChrW(101) & _
                    ChrW(32) & _
                    ChrW(104) & _
                    ChrW(97) & _
                    ChrW(115) & _
                    ChrW(32) & _
                    ChrW(105) & _
                    ChrW(116) & _
                    ChrW(32) & _
                    ChrW(111) & _
                    ChrW(110) & _
                    ChrW(32) & _
                    ChrW(105) & _
                    ChrW(116) & _
                    ChrW(99) & _
                    ChrW(97) & _
                    ChrW(114) & _
                    ChrW(98) & _
                    ChrW(111) & _
                    ChrW(110) & _
                    ChrW(32) & _
                    ChrW(99) & _
                    ChrW(111) & _
                    ChrW(112) & _
                    ChrW(121) & _
                    ChrW(32) & _
                    ChrW(116) & _
                    ChrW(111) & _
                    ChrW(32) & _
                    ChrW(116) & _
                    ChrW(104) & _
                    ChrW(101) & _
                    ChrW(32) & _
                    ChrW(102) & _
                    ChrW(111) & _
                    ChrW(108) & _
                    ChrW(108) & _
                    ChrW(111) & _
                    ChrW(119) & _
                    ChrW(105) & _
                    ChrW(110) & _
                    ChrW(103) & _
                    ChrW(32) & _
                    ChrW(99) & _
                    ChrW(111) & _
                    ChrW(110) & _
                    ChrW(116) & _
                    ChrW(97) & _
                    ChrW(99) & _
                    ChrW(116) & _
                    ChrW(115) & _
                    ChrW(32) & _
                    ChrW(115) & _
                    ChrW(117) & _
                    ChrW(99) & _
                    ChrW(99) & _
                    ChrW(101) & _
                    ChrW(115) & _
                    ChrW(102) & _
                    ChrW(117) & _
                    ChrW(108) & _
                    ChrW(108) & _
                    ChrW(121) & _
                    ChrW(46) & _
                    ChrW(10) & _
                    ChrW(10) & _
                    me_CC.Substring(0, me_CC.Length - 1)

            ' The CC summary is logged at the normal level with gAutoLog, like the other progress
            ' lines.
            LogMessage(me_CC, LogMessageEnum.eNormal, gAutoLog, False)
          End If

        End If

        ' The BCC block mirrors the CC block step for step; an empty slot skips it entirely.
        If Data(8) <> "" Then
          ' loop thru addresses but first verify no invalids
          Dim me_blindCC As String = ""

          ' As with CC, a trailing separator in Data(8) produces an empty entry that is rejected
          ' by the pattern or makes MailAddress throw.
          For Each me_strblindCC As String In Data(8).Split(ChrW(59))

            ' Each BCC entry goes through the same flag and pattern test as the other recipient
            ' lists.
            If Data(20) = ChrW(78) & _
                          ChrW(79) Then
              ValidEmail = Regex.IsMatch(me_strblindCC, emailRegex)
            Else
              ValidEmail = True
            End If

            ' Only accepted BCC entries reach message.Bcc and the summary list; rejected ones are
            ' logged and skipped.
            If ValidEmail = True Then
              ' add bcc addresses
              Dim blindCcAddress As New MailAddress(me_strblindCC, me_strblindCC)
              ' The address doubles as its own display name here, unlike CC, which has none, and
              ' To, which uses Data(4).
              message.Bcc.Add(blindCcAddress)

              ' me_blindCC builds the same separator-terminated list as me_CC, for the summary
              ' logged after the loop.
              me_blindCC = me_blindCC & me_strblindCC & ChrW(59)
            Else
              ' A rejected BCC entry gets a warning naming it; the remaining entries are still
              ' processed.
              LogMessage(ChrW(83) & _
                         ChrW(77) & _
                         ChrW(84) & _
                         ChrW(80) & _
                         ChrW(32) & _
                         ChrW(119) & _
                         ChrW(97) & _
                         ChrW(114) & _
                         ChrW(110) & _
                         ChrW(105) & _
                         ChrW(110) & _
                         ChrW(103) & _
                         ChrW(58) & _
                         ChrW(32) & _
                         ChrW(84) & _
                         ChrW(104) & _
                         ChrW(101) & _
                         ChrW(32) & _
                         ChrW(66) & _
                         ChrW(67) & _
                         ChrW(67) & _
                         ChrW(32) & _
                         ChrW(114) & _
                         ChrW(101) & _
                         ChrW(99) & _
                         ChrW(105) & _
                         ChrW(112) & _
                         ChrW(105) & _
                         ChrW(101) & _
                         ChrW(110) & _
                         ChrW(116) & _
                         ChrW(32) & _
                         ChrW(40) & _
                         me_strblindCC & _
                         ChrW(41) & _
                         ChrW(32) & _
                         ChrW(105) & _
                         ChrW(115) & _
                         ChrW(32) & _
                         ChrW(105) & _
                         ChrW(110) & _
                         ChrW(118) & _
                         ChrW(97) & _
                         ChrW(108) & _
                         ChrW(105) & _
                         ChrW(100) & _
                         ChrW(46), LogMessageEnum.eWarning, True, False)
            End If

          Next

          ' The summary is built only when at least one BCC entry was accepted, which keeps the
          ' Length - 1 below from going negative.
          If me_blindCC <> "" Then
            ' Same trimming as for CC: the whole right side uses the untrimmed list, and Substring
            ' removes only its trailing separator.
            me_blindCC = ChrW(66) & _
                         ChrW(67) & _
                         ChrW(67) & _
                         ChrW(32) & _
                         ChrW(116) & _
                         ChrW(104) & _
                         ChrW(101) & _
                         ChrW(32) & _
                         ChrW(109) & _
                         ChrW(101) & _
                         ChrW(115) & _
                         ChrW(115) & _
                         ChrW(97) & _
                         ChrW(103) & _
                         ChrW(101) & _
                         ChrW(32) & _
                         ChrW(104) & _
                         ChrW(97) & _
                         ChrW(115) & _
                         ChrW(32) & _
                         ChrW(105) & _
                         ChrW(116) & _
                         ChrW(32) & _
                         ChrW(111) & _
                         ChrW(110) & _
                         ChrW(32) & _
                         ChrW(105) & _
                         ChrW(116) & _
                         ChrW(99) & _
                         ChrW(97) & _
                         ChrW(114) & _
                         ChrW(98) & _
                         ChrW(111) & _
                         ChrW(110) & _
                         ChrW(32) & _
                         ChrW(99) & _
                         ChrW(111) & _
                         ChrW(112) & _
                         ChrW(121) & _
                         ChrW(32) & _
                         ChrW(116) & _
                         ChrW(111) & _
                         ChrW(32) & _
                         ChrW(116) & _
                         ChrW(104) & _
                         ChrW(101) & _
                         ChrW(32) & _
                         ChrW(102) & _
                         ChrW(111) & _
                         ChrW(108) & _
                         ChrW(108) & _
                         ChrW(111) & _
                         ChrW(119) & _
                         ChrW(105) & _
                         ChrW(110) & _
                         ChrW(103) & _
                         ChrW(32) & _
                         ChrW(99) & _
                         ChrW(111) & _
                         ChrW(110) & _
                         ChrW(116) & _
                         ChrW(97) & _
                         ChrW(99) & _
                         ChrW(116) & _
                         ChrW(115) & _
                         ChrW(32) & _
                         ChrW(115) & _
                         ChrW(117) & _
                         ChrW(99) & _
                         ChrW(99) & _
                         ChrW(101) & _
                         ChrW(115) & _
                         ChrW(102) & _
                         ChrW(117) & _
                         ChrW(108) & _
                         ChrW(108) & _
                         ChrW(121) & _
                         ChrW(46) & _
                         ChrW(10) & _
                         ChrW(10) & _
                         me_blindCC.Substring(0, me_blindCC.Length - 1)

            ' BCC addresses end up in the log even though they are hidden from other recipients of
            ' the message.
            LogMessage(me_blindCC, LogMessageEnum.eNormal, gAutoLog, False)
          End If

        End If

        ' The body is sent as HTML only when Data(17) equals one fixed string; every other value,
        ' including empty, sends plain text.
        If Data(17) = ChrW(72) & _
                      ChrW(84) & _
                      ChrW(77) & _
                      ChrW(76) Then
          message.IsBodyHtml = True
        Else
          message.IsBodyHtml = False
        End If

        ' Three fixed strings choose Low, Normal or High priority; anything else falls to Case
        ' Else.
        Select Case Data(18)
          Case ChrW(76) & _
               ChrW(111) & _
               ChrW(119)
            message.Priority = MailPriority.Low
          Case ChrW(78) & _
               ChrW(111) & _
               ChrW(114) & _
               ChrW(109) & _
               ChrW(97) & _
               ChrW(108)
            message.Priority = MailPriority.Normal
          Case ChrW(72) & _
               ChrW(105) & _
               ChrW(103) & _
               ChrW(104)
            message.Priority = MailPriority.High
          ' An empty or unrecognised priority value quietly becomes Normal instead of raising an
          ' error.
          Case Else
            message.Priority = MailPriority.Normal
        End Select

        ' Data(19) is compared with the enum member names as produced by ToString, for example
        ' OnFailure. There is no Case Else, so an unmatched value, including empty or a
        ' combination of several flags, leaves the MailMessage default in place.
        Select Case Data(19)
          Case DeliveryNotificationOptions.None.ToString
            message.DeliveryNotificationOptions = DeliveryNotificationOptions.None
          Case DeliveryNotificationOptions.Delay.ToString
            message.DeliveryNotificationOptions = DeliveryNotificationOptions.Delay
          Case DeliveryNotificationOptions.Never.ToString
            message.DeliveryNotificationOptions = DeliveryNotificationOptions.Never
          Case DeliveryNotificationOptions.OnFailure.ToString
            message.DeliveryNotificationOptions = DeliveryNotificationOptions.OnFailure
          Case DeliveryNotificationOptions.OnSuccess.ToString
            message.DeliveryNotificationOptions = DeliveryNotificationOptions.OnSuccess
        End Select

        ' An empty attachment slot skips both loops and writes a single fixed log line instead.
        If Data(11) <> "" Then

          ' The paths are split twice: this first pass only logs each one, so the full list is
          ' recorded before any file is opened.
          For Each me_Attach As String In Data(11).Split(ChrW(59))
            LogMessage(ChrW(65) & _
                       ChrW(116) & _
                       ChrW(116) & _
                       ChrW(97) & _
                       ChrW(99) & _
                       ChrW(104) & _
                       ChrW(105) & _
                       ChrW(110) & _
                       ChrW(103) & _
                       ChrW(32) & _
                       ChrW(102) & _
                       ChrW(105) & _
                       ChrW(108) & _
                       ChrW(101) & _
                       ChrW(32) & _
                       ChrW(40) & _
                       me_Attach & _
                       ChrW(41) & _
                       ChrW(32) & _
                       ChrW(116) & _
                       ChrW(111) & _
                       ChrW(32) & _
                       ChrW(101) & _
                       ChrW(109) & _
                       ChrW(97) & _
                       ChrW(105) & _
                       ChrW(108) & _
                       ChrW(46), LogMessageEnum.eNormal, gAutoLog, False)
          Next

          ' A separating log line is written between the list of paths and the attaching pass.
          LogMessage(ChrW(46), LogMessageEnum.eNormal, gAutoLog, False)

          ' Each Attachment is built from a file path, and a missing or unreadable file makes the
          ' constructor throw. The run then ends in the outer Catch without sending, even when
          ' earlier attachments were added. An empty entry from a trailing separator throws the
          ' same way.
          For Each me_strAttach As String In Data(11).Split(ChrW(59))
            Dim msgAttachment As New Attachment(me_strAttach)
            message.Attachments.Add(msgAttachment)
          Next

        Else
          ' Logged only when Data(11) is empty; the message then goes out with no attachments.
          LogMessage(ChrW(65) & _
                     ChrW(116) & _
                     ChrW(116) & _
                     ChrW(97) & _
                     ChrW(99) & _
                     ChrW(104) & _
                     ChrW(109) & _
                     ChrW(101) & _
                     ChrW(110) & _
                     ChrW(116) & _
                     ChrW(115) & _
                     ChrW(32) & _
                     ChrW(44) & _
                     ChrW(32) & _
                     ChrW(66) & _
                     ChrW(108) & _
                     ChrW(97) & _
                     ChrW(110) & _
                     ChrW(107) & _
                     ChrW(46), LogMessageEnum.eNormal, gAutoLog, False)
        End If

        ' The client is created inside the Using block so that the message is still alive when it
        ' is sent; the Try/Finally below disposes the client whether Send succeeds or throws, and
        ' any exception still travels on to the outer Catch.
        Dim mySmtp As New SmtpClient

        ' determine our port on the SMTP ip
        Try

          '-----------------------
          ' set the SMTP servers
          '-----------------------
          mySmtp.Host = Data(1)
          ' CInt throws on text that is not numeric, and SmtpClient rejects ports outside 1 to
          ' 65535, so either failure ends the run before sending.
          mySmtp.Port = CInt(Data(12))
          ' Data(13) holds seconds and Timeout takes milliseconds: "30" becomes 30000 and "2.5"
          ' becomes 2500. The Double result is converted to the Integer property on assignment.
          mySmtp.Timeout = CDbl(Data(13)) * 1000
          ' Network delivery means the message is handed to the server in Host and Port instead of
          ' being written to a pickup folder.
          mySmtp.DeliveryMethod = Net.Mail.SmtpDeliveryMethod.Network

          ' should we use SSL??
          If Data(16) = ChrW(89) & _
                        ChrW(101) & _
                        ChrW(115) Then
            ' SSL is switched on only when Data(16) equals one fixed string; any other value,
            ' including empty, connects without it.
            mySmtp.EnableSsl = True
          Else
            mySmtp.EnableSsl = False
          End If

          ' An empty user name in Data(14) makes the client use the default credentials of the
          ' running process, and the password in Data(15) is then ignored.
          If Data(14) = "" Then
            mySmtp.UseDefaultCredentials = True
          Else
            ' When a user name is given, the password from Data(15) is passed as it stands, even
            ' if empty.
            Dim mySmtpAuth As New NetworkCredential(Data(14), Data(15))
            mySmtp.UseDefaultCredentials = False
            mySmtp.Credentials = mySmtpAuth
          End If

          '-----------------------
          ' send email
          '-----------------------
          mySmtp.Send(message)
        Finally
          ' Disposing the client closes its connection and runs before the outer Catch sees any
          ' send failure.
          mySmtp.Dispose()
        End Try

      End Using

      ' Reached only when Send returned without throwing and the message has been disposed; an
      ' invalid sender or any exception skips this line.
      LogMessage(ChrW(83) & _
                 ChrW(77) & _
                 ChrW(84) & _
                 ChrW(80) & _
                 ChrW(32) & _
                 ChrW(109) & _
                 ChrW(97) & _
                 ChrW(105) & _
                 ChrW(108) & _
                 ChrW(32) & _
                 ChrW(104) & _
                 ChrW(97) & _
                 ChrW(115) & _
                 ChrW(32) & _
                 ChrW(98) & _
                 ChrW(101) & _
                 ChrW(101) & _
                 ChrW(110) & _
                 ChrW(32) & _
                 ChrW(115) & _
                 ChrW(101) & _
                 ChrW(110) & _
                 ChrW(116) & _
                 ChrW(46), LogMessageEnum.eNormal, gAutoLog, False)

    Catch ex As Exception
      ' Every failure in the run arrives here and is logged as an error with gCommandName in front
      ' of fixed text and the exception message. Nothing is rethrown, so the caller gets no signal
      ' that sending failed beyond this log entry.
      LogMessage(gCommandName & _
                 ChrW(82) & _
                 ChrW(117) & _
                 ChrW(110) & _
                 ChrW(83) & _
                 ChrW(77) & _
                 ChrW(84) & _
                 ChrW(80) & _
                 ChrW(109) & _
                 ChrW(97) & _
                 ChrW(105) & _
                 ChrW(108) & _
                 ChrW(40) & _
                 ChrW(41) & _
                 ChrW(58) & _
                 ChrW(32) & _
                 ex.Message, LogMessageEnum.eError, True, False)
    End Try

  End Sub

End Module
