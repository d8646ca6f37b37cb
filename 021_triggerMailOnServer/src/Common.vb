' Connects to a mail server over POP or IMAP with the IPWorks components, counts the messages
' whose sender or subject matches caller-supplied regular expressions, and reports whether that
' count reaches a threshold. The caller passes a positional string array holding the protocol,
' server, credentials, IMAP mailbox, two patterns, an IMAP flag mode and the threshold. For IMAP,
' one bulk FetchMessageInfo raises OnMessageInfo events that fill the module-level gMessages
' collection, and the counting loop then walks that collection. Any exception is logged with the
' trigger name and yields False.
Imports System.CodeDom.Compiler
Imports System.Net.Mail
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports System.Xml.Serialization
Imports ExportDLL
Imports nsoftware

Module modMailOnServer

    Friend Function TriggerMailOnServer(ByVal Data As String()) As Object
        Try
            bMatch = False
            Dim mailcount As Int32 = 0
            ' If Data(1) matches neither protocol string, mailcount stays 0 and only the threshold
            ' comparison decides the result.
            Select Case Data(1)
                Case modLanguage.GetLang(21464) 'POP
                    lPOP = New IPWorks.Pop
                    With lPOP
                        .Config(modLanguage.GetLang(21474))
                        .Disconnect()
                        .MailServer = Data(2)
                        .Timeout = 30
                        .User = Data(3)
                        .Password = Data(4)
                        .Connect()
                        Try
                            .MaxLines = 0
                            ' Messages are numbered from 1, so an empty mailbox skips the loop
                            ' entirely.
                            For i = 1 To .MessageCount
                                bMatch = False
                                .MessageNumber = i
                                .Retrieve()
                                ' Either pattern matching is enough, and an empty pattern is
                                ' ignored; a message matching both still counts once.
                                If Data(6) <> "" AndAlso Regex.IsMatch(.MessageFrom, Data(6)) Then bMatch = True
                                If Data(7) <> "" AndAlso Regex.IsMatch(.MessageSubject, Data(7)) Then bMatch = True
                                If bMatch Then mailcount += 1
                            Next
                        Finally
                            .Disconnect()
                        End Try
                    End With
                Case modLanguage.GetLang(21514) 'IMAP
                    lIMAP = New IPWorks.Imap
                    gMessages = New Collection
                    With lIMAP
                        .Config(modLanguage.GetLang(21526))
                        .Disconnect()
                        .MailServer = Data(2)
                        .User = Data(3)
                        .Password = Data(4)
                        .Connect()
                        Try
                            .Mailbox = Data(5)
                            .SelectMailbox()
                            ' The bulk fetch only runs when the mailbox holds messages, with
                            ' MessageSet built from a prefix and the message count.
                            If .MessageCount > 0 Then
                                .MessageSet = modLanguage.GetLang(21566) & .MessageCount.ToString
                                ' Each OnMessageInfo event raised by this fetch appends a
                                ' clsMessage to gMessages, so the collection is complete before
                                ' the loop starts.
                                .FetchMessageInfo()
                                For Each lMessage In gMessages
                                    bMatch = False
                                    ' Fetching one message at a time refreshes MessageFlags for
                                    ' that message only.
                                    .MessageSet = lMessage.intSet
                                    .FetchMessageInfo()
                                    ' Data(8) picks between skipping messages that carry a given
                                    ' flag and considering every message; any other value lets no
                                    ' message match.
                                    If (Data(8) = modLanguage.GetLang(21574) And Not .MessageFlags.Contains(modLanguage.GetLang(21580))) Or Data(8) = modLanguage.GetLang(21594) Then
                                        If Data(6) <> "" AndAlso Regex.IsMatch(lMessage.strFrom, Data(6)) Then bMatch = True
                                        If Data(7) <> "" AndAlso Regex.IsMatch(lMessage.strSubject, Data(7)) Then bMatch = True
                                    End If
                                    If bMatch Then mailcount += 1
                                Next
                            End If
                        Finally
                            .Disconnect()
                        End Try
                    End With
                    gMessages = Nothing
            End Select
            ' CInt throws on a non-numeric threshold, which the Catch turns into False; a
            ' threshold of "2" with 3 matches returns True.
            If mailcount >= CInt(Data(9)) Then Return True Else Return False
        Catch ex As Exception
            LogMessage(modLanguage.GetLang(21600) & gTriggerName & modLanguage.GetLang(21630) & ex.Message, LogMessageEnum.eError, True)
            Return False
        End Try
    End Function

    Friend Sub SetUserVar(ByVal Dummy1 As String, ByVal Dummy2 As String)

    End Sub

    Dim bMatch As Boolean = False
    ''' <summary>
    ''' Holds one message's position in gMessages, subject and sender as captured by the IMAP event
    ''' handler.
    ''' </summary>
    Private Class clsMessage
        Public intSet As Integer
        Public strSubject As String
        Public strFrom As String
    End Class
    Private gMessages As New Collection
    Private lMessage As clsMessage

#Region "IPWorks events"
    Private WithEvents lPOP As IPWorks.Pop
    Private WithEvents lIMAP As IPWorks.Imap

    Private Sub lIMAP_OnMessageInfo(ByVal sender As Object, ByVal e As IPWorks.ImapMessageInfoEventArgs) Handles lIMAP.OnMessageInfo
        Try
            ' Entries are added only while MessageSet contains this text, and intSet is the count
            ' plus one, numbering them 1, 2, 3 in arrival order.
            If lIMAP.MessageSet.IndexOf(modLanguage.GetLang(21652)) <> -1 Then
                Dim oMessage As New clsMessage
                oMessage.intSet = gMessages.Count + 1
                oMessage.strFrom = e.From
                oMessage.strSubject = e.Subject
                gMessages.Add(oMessage)
            End If
        Catch : End Try
    End Sub
#End Region

End Module

Module modBranoNix
    Friend Sub PluginInit()
        gInfo.ApplicationDATA = modLanguage.GetLang(21658)
    End Sub
End Module
