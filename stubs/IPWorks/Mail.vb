' Stand-in for the mail components of nsoftware IPWorks (nsoftware.IPWorks.Imap, Pop and Mime), with only the
' members the parts call. The protocol and MIME work is handed on to MailKit and MimeKit; the connections are
' plain (no TLS), as these components make them.
Imports System.IO
Imports System.Text
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Net.Pop3
Imports MailKit.Security

Namespace nsoftware.IPWorks

    ''' <summary>One header line: field name and value.</summary>
    Public Class Header
        Public Sub New(ByVal field As String, ByVal value As String)
            Me.Field = field
            Me.Value = value
        End Sub
        Public ReadOnly Property Field() As String
        Public ReadOnly Property Value() As String
    End Class

    Public Class HeaderList
        Inherits List(Of Header)
    End Class

    Public Class MessageRecipient
        Public Sub New(ByVal name As String, ByVal address As String)
            Me.Name = name
            Me.Address = address
        End Sub
        Public ReadOnly Property Name() As String
        Public ReadOnly Property Address() As String
    End Class

    ''' <summary>Text of a message as the mail components hand it out: one character per byte.</summary>
    Friend Module MailText

        Friend ReadOnly Latin1 As Encoding = Encoding.GetEncoding(28591)

        ''' <summary>Splits a message into its header lines and the text after the first blank line.</summary>
        Friend Sub Split(ByVal message As MimeKit.MimeMessage, ByVal headers As HeaderList, ByRef body As String, ByVal maxLines As Integer)
            Dim raw As String
            Using ms As New MemoryStream
                message.WriteTo(ms)
                raw = Latin1.GetString(ms.ToArray)
            End Using
            Dim pos As Integer = raw.IndexOf(vbCrLf & vbCrLf)
            If pos < 0 Then pos = raw.IndexOf(vbLf & vbLf)
            body = If(pos < 0, "", raw.Substring(pos).TrimStart(ChrW(13), ChrW(10)))
            If maxLines > 0 Then
                Dim lines() As String = body.Split(New String() {vbCrLf}, StringSplitOptions.None)
                If lines.Length > maxLines Then body = String.Join(vbCrLf, lines, 0, maxLines)
            End If
            headers.Clear()
            For Each h As MimeKit.Header In message.Headers
                headers.Add(New Header(h.Field, h.Value))
            Next
        End Sub

        Friend Function Addresses(ByVal list As MimeKit.InternetAddressList) As String
            Return If(list Is Nothing, "", list.ToString)
        End Function

    End Module

#Region "Imap"

    Public Class ImapConnectionStatusEventArgs
        Inherits EventArgs
        Public Sub New(ByVal connectionEvent As String, ByVal statusCode As Integer, ByVal description As String)
            Me.ConnectionEvent = connectionEvent
            Me.StatusCode = statusCode
            Me.Description = description
        End Sub
        Public ReadOnly Property ConnectionEvent() As String
        Public ReadOnly Property StatusCode() As Integer
        Public ReadOnly Property Description() As String
    End Class

    Public Class ImapMessageInfoEventArgs
        Inherits EventArgs
        Public Property MessageId() As String = ""
        Public Property Subject() As String = ""
        Public Property MessageDate() As String = ""
        Public Property From() As String = ""
        Public Property Flags() As String = ""
        Public Property Size() As Long
    End Class

    Public Class ImapMessagePartEventArgs
        Inherits EventArgs
        Public Property PartId() As String = ""
        Public Property ContentType() As String = ""
        Public Property Filename() As String = ""
        Public Property Size() As Long
    End Class

    Public Class Imap
        Implements IDisposable

        Private ReadOnly lSettings As New Settings
        Private lClient As ImapClient
        Private lFolder As IMailFolder

        Public Event OnConnectionStatus As EventHandler(Of ImapConnectionStatusEventArgs)
        Public Event OnMessageInfo As EventHandler(Of ImapMessageInfoEventArgs)
        Public Event OnMessagePart As EventHandler(Of ImapMessagePartEventArgs)

        Public Property MailServer() As String = ""
        Public Property MailPort() As Integer = 143
        Public Property User() As String = ""
        Public Property Password() As String = ""
        ''' <summary>Seconds; 0 waits without limit.</summary>
        Public Property Timeout() As Integer = 60
        Public Property Mailbox() As String = "INBOX"
        ''' <summary>Sequence numbers the fetch and flag calls act on: "n", "n:m" or a comma list of them.</summary>
        Public Property MessageSet() As String = ""
        Public Property LocalFile() As String = ""
        Public Property AutoDecodeParts() As Boolean
        Public ReadOnly Property MessageFlags() As String = ""
        Public ReadOnly Property MessageSender() As String = ""
        Public ReadOnly Property MessageText() As String = ""
        Public ReadOnly Property MessageHeaders() As New HeaderList
        Public ReadOnly Property MessageRecipients() As New List(Of MessageRecipient)

        Public Function Config(ByVal configurationString As String) As String
            Return lSettings.Config(configurationString)
        End Function

        Public Sub Connect()
            Disconnect()
            lClient = New ImapClient
            If Timeout > 0 Then lClient.Timeout = Timeout * 1000
            lClient.Connect(HostOf(MailServer), PortOf(MailServer, MailPort), SecureSocketOptions.None)
            RaiseEvent OnConnectionStatus(Me, New ImapConnectionStatusEventArgs("Connected", 0, "Connected to " & MailServer))
            lClient.Authenticate(User, Password)
        End Sub

        Public Sub Disconnect()
            If lClient Is Nothing Then Return
            If lClient.IsConnected Then lClient.Disconnect(True)
            lClient.Dispose()
            lClient = Nothing
            lFolder = Nothing
            RaiseEvent OnConnectionStatus(Me, New ImapConnectionStatusEventArgs("Disconnected", 0, "Disconnected"))
        End Sub

        Public Sub SelectMailbox()
            If lClient Is Nothing Then Throw New InvalidOperationException("Not connected.")
            lFolder = If(String.Equals(Mailbox, "INBOX", StringComparison.OrdinalIgnoreCase), lClient.Inbox, lClient.GetFolder(Mailbox))
            lFolder.Open(FolderAccess.ReadWrite)
        End Sub

        Public ReadOnly Property MessageCount() As Integer
            Get
                Return If(lFolder Is Nothing, 0, lFolder.Count)
            End Get
        End Property

        ''' <summary>0-based indexes of the messages in MessageSet.</summary>
        Private Function Indexes() As IList(Of Integer)
            If lFolder Is Nothing Then Throw New InvalidOperationException("No mailbox selected.")
            Dim result As New List(Of Integer)
            For Each item As String In MessageSet.Split(","c)
                Dim range() As String = item.Trim.Split(":"c)
                If range(0) = "" Then Continue For
                Dim first As Integer = If(range(0) = "*", lFolder.Count, CInt(range(0)))
                Dim last As Integer = first
                If range.Length > 1 Then last = If(range(1) = "*", lFolder.Count, CInt(range(1)))
                For n As Integer = Math.Min(first, last) To Math.Max(first, last)
                    result.Add(n - 1)
                Next
            Next
            Return result
        End Function

        ''' <summary>Raises OnMessageInfo for each message of MessageSet and OnMessagePart for each of its
        ''' parts; MessageFlags, MessageSender and MessageRecipients then describe the last one.</summary>
        Public Sub FetchMessageInfo()
            Dim items As MessageSummaryItems = MessageSummaryItems.Envelope Or MessageSummaryItems.Flags Or
                MessageSummaryItems.Size Or MessageSummaryItems.BodyStructure
            For Each summary As IMessageSummary In lFolder.Fetch(Indexes(), items)
                Dim env As Envelope = summary.Envelope
                Dim flags As String = FlagsText(summary.Flags.GetValueOrDefault)
                RaiseEvent OnMessageInfo(Me, New ImapMessageInfoEventArgs With {
                    .MessageId = If(env.MessageId, ""), .Subject = If(env.Subject, ""),
                    .MessageDate = If(env.Date.HasValue, env.Date.Value.ToString("r"), ""),
                    .From = MailText.Addresses(env.From), .Flags = flags, .Size = CLng(summary.Size.GetValueOrDefault)})
                _MessageFlags = flags
                _MessageSender = If(env.Sender IsNot Nothing AndAlso env.Sender.Count > 0, env.Sender.ToString, MailText.Addresses(env.From))
                MessageRecipients.Clear()
                For Each list As MimeKit.InternetAddressList In {env.To, env.Cc}
                    If list Is Nothing Then Continue For
                    For Each box As MimeKit.MailboxAddress In list.Mailboxes
                        MessageRecipients.Add(New MessageRecipient(If(box.Name, ""), box.Address))
                    Next
                Next
                For Each part As BodyPartBasic In summary.BodyParts
                    RaiseEvent OnMessagePart(Me, New ImapMessagePartEventArgs With {
                        .PartId = part.PartSpecifier, .ContentType = part.ContentType.MimeType,
                        .Filename = If(part.FileName, ""), .Size = part.Octets})
                Next
            Next
        End Sub

        Private Shared Function FlagsText(ByVal flags As MailKit.MessageFlags) As String
            Dim names As New List(Of String)
            If flags.HasFlag(MailKit.MessageFlags.Seen) Then names.Add("\Seen")
            If flags.HasFlag(MailKit.MessageFlags.Answered) Then names.Add("\Answered")
            If flags.HasFlag(MailKit.MessageFlags.Flagged) Then names.Add("\Flagged")
            If flags.HasFlag(MailKit.MessageFlags.Deleted) Then names.Add("\Deleted")
            If flags.HasFlag(MailKit.MessageFlags.Draft) Then names.Add("\Draft")
            If flags.HasFlag(MailKit.MessageFlags.Recent) Then names.Add("\Recent")
            Return String.Join(" ", names)
        End Function

        ''' <summary>MessageText: the text of the first message of MessageSet after its headers.</summary>
        Public Sub FetchMessageText()
            Dim ignored As New HeaderList
            MailText.Split(lFolder.GetMessage(Indexes()(0)), ignored, _MessageText, 0)
        End Sub

        Public Sub FetchMessageHeaders()
            MessageHeaders.Clear()
            For Each h As MimeKit.Header In lFolder.GetHeaders(Indexes()(0))
                MessageHeaders.Add(New Header(h.Field, h.Value))
            Next
        End Sub

        ''' <summary>Writes part partId of the first message of MessageSet to LocalFile, decoded when
        ''' AutoDecodeParts is set.</summary>
        Public Sub FetchMessagePart(ByVal partId As String)
            Dim message As MimeKit.MimeMessage = lFolder.GetMessage(Indexes()(0))
            Using iter As New MimeKit.MimeIterator(message)
                While iter.MoveNext
                    If iter.PathSpecifier <> partId Then Continue While
                    Using output As FileStream = File.Create(LocalFile)
                        Dim part As MimeKit.MimePart = TryCast(iter.Current, MimeKit.MimePart)
                        If part IsNot Nothing AndAlso AutoDecodeParts Then
                            part.Content.DecodeTo(output)
                        ElseIf part IsNot Nothing Then
                            part.Content.WriteTo(output)
                        Else
                            iter.Current.WriteTo(output)
                        End If
                    End Using
                    Return
                End While
            End Using
            Throw New ArgumentException("No part " & partId & " in the message.")
        End Sub

        Public Sub AddMessageFlags(ByVal flags As String)
            Dim f As MailKit.MessageFlags = MailKit.MessageFlags.None
            For Each name As String In flags.Split(" "c)
                Select Case name.Trim.ToLowerInvariant
                    Case "\seen" : f = f Or MailKit.MessageFlags.Seen
                    Case "\answered" : f = f Or MailKit.MessageFlags.Answered
                    Case "\flagged" : f = f Or MailKit.MessageFlags.Flagged
                    Case "\deleted" : f = f Or MailKit.MessageFlags.Deleted
                    Case "\draft" : f = f Or MailKit.MessageFlags.Draft
                End Select
            Next
            lFolder.AddFlags(Indexes(), f, True)
        End Sub

        Public Sub ExpungeMailbox()
            lFolder.Expunge()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

    End Class

#End Region

#Region "Pop"

    Public Class PopConnectionStatusEventArgs
        Inherits EventArgs
        Public Sub New(ByVal connectionEvent As String, ByVal statusCode As Integer, ByVal description As String)
            Me.ConnectionEvent = connectionEvent
            Me.StatusCode = statusCode
            Me.Description = description
        End Sub
        Public ReadOnly Property ConnectionEvent() As String
        Public ReadOnly Property StatusCode() As Integer
        Public ReadOnly Property Description() As String
    End Class

    Public Class PopHeaderEventArgs
        Inherits EventArgs
        Public Sub New(ByVal field As String, ByVal value As String)
            Me.Field = field
            Me.Value = value
        End Sub
        Public ReadOnly Property Field() As String
        Public ReadOnly Property Value() As String
    End Class

    Public Class Pop
        Implements IDisposable

        Private ReadOnly lSettings As New Settings
        Private lClient As Pop3Client

        Public Event OnConnectionStatus As EventHandler(Of PopConnectionStatusEventArgs)
        Public Event OnHeader As EventHandler(Of PopHeaderEventArgs)

        Public Property MailServer() As String = ""
        Public Property MailPort() As Integer = 110
        Public Property User() As String = ""
        Public Property Password() As String = ""
        ''' <summary>Seconds; 0 waits without limit.</summary>
        Public Property Timeout() As Integer = 60
        ''' <summary>Lines of the message text kept by Retrieve; 0 keeps them all.</summary>
        Public Property MaxLines() As Integer
        ''' <summary>1-based number of the message Retrieve and Delete act on.</summary>
        Public Property MessageNumber() As Integer = 1
        Public ReadOnly Property MessageFrom() As String = ""
        Public ReadOnly Property MessageSubject() As String = ""
        Public ReadOnly Property MessageCc() As String = ""
        Public ReadOnly Property MessageText() As String = ""
        Public ReadOnly Property MessageHeaders() As New HeaderList

        Public Function Config(ByVal configurationString As String) As String
            Return lSettings.Config(configurationString)
        End Function

        Public Sub Connect()
            Disconnect()
            lClient = New Pop3Client
            If Timeout > 0 Then lClient.Timeout = Timeout * 1000
            lClient.Connect(HostOf(MailServer), PortOf(MailServer, MailPort), SecureSocketOptions.None)
            RaiseEvent OnConnectionStatus(Me, New PopConnectionStatusEventArgs("Connected", 0, "Connected to " & MailServer))
            lClient.Authenticate(User, Password)
        End Sub

        ''' <summary>Ends the session; messages marked by Delete are removed then.</summary>
        Public Sub Disconnect()
            If lClient Is Nothing Then Return
            If lClient.IsConnected Then lClient.Disconnect(True)
            lClient.Dispose()
            lClient = Nothing
            RaiseEvent OnConnectionStatus(Me, New PopConnectionStatusEventArgs("Disconnected", 0, "Disconnected"))
        End Sub

        Public ReadOnly Property MessageCount() As Integer
            Get
                Return If(lClient Is Nothing, 0, lClient.Count)
            End Get
        End Property

        Public Sub Retrieve()
            If lClient Is Nothing Then Throw New InvalidOperationException("Not connected.")
            Dim message As MimeKit.MimeMessage = lClient.GetMessage(MessageNumber - 1)
            MailText.Split(message, MessageHeaders, _MessageText, MaxLines)
            _MessageFrom = MailText.Addresses(message.From)
            _MessageSubject = If(message.Subject, "")
            _MessageCc = MailText.Addresses(message.Cc)
            For Each h As Header In MessageHeaders
                RaiseEvent OnHeader(Me, New PopHeaderEventArgs(h.Field, h.Value))
            Next
        End Sub

        Public Sub Delete()
            If lClient Is Nothing Then Throw New InvalidOperationException("Not connected.")
            lClient.DeleteMessage(MessageNumber - 1)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Disconnect()
        End Sub

    End Class

#End Region

#Region "Mime"

    ''' <summary>One decoded part of a MIME entity.</summary>
    Public Class MIMEPart

        Private ReadOnly lEntity As MimeKit.MimeEntity
        Private lDecodedFile As String

        Friend Sub New(ByVal entity As MimeKit.MimeEntity)
            lEntity = entity
        End Sub

        Public ReadOnly Property ContentType() As String
            Get
                Return lEntity.ContentType.MimeType
            End Get
        End Property

        ''' <summary>The parameters of the Content-Type header, e.g. charset="utf-8".</summary>
        Public ReadOnly Property ContentTypeAttr() As String
            Get
                Return String.Join("; ", lEntity.ContentType.Parameters.Select(Function(p) p.Name & "=""" & p.Value & """"))
            End Get
        End Property

        Public ReadOnly Property Filename() As String
            Get
                Dim part As MimeKit.MimePart = TryCast(lEntity, MimeKit.MimePart)
                Return If(part Is Nothing OrElse part.FileName Is Nothing, "", part.FileName)
            End Get
        End Property

        ''' <summary>The part's own header lines.</summary>
        Public ReadOnly Property Headers() As String
            Get
                Return String.Join(vbCrLf, lEntity.Headers.Select(Function(h) h.Field & ": " & h.Value)) & vbCrLf
            End Get
        End Property

        Public ReadOnly Property DecodedStringB() As Byte()
            Get
                Using ms As New MemoryStream
                    Dim part As MimeKit.MimePart = TryCast(lEntity, MimeKit.MimePart)
                    If part IsNot Nothing Then
                        If part.Content IsNot Nothing Then part.Content.DecodeTo(ms)
                    Else
                        CType(lEntity, MimeKit.MessagePart).Message.WriteTo(ms)
                    End If
                    Return ms.ToArray
                End Using
            End Get
        End Property

        Public ReadOnly Property DecodedString() As String
            Get
                Return MailText.Latin1.GetString(DecodedStringB)
            End Get
        End Property

        ''' <summary>A temporary file holding the decoded content.</summary>
        Public ReadOnly Property DecodedFile() As String
            Get
                If lDecodedFile Is Nothing OrElse Not File.Exists(lDecodedFile) Then
                    lDecodedFile = Path.GetTempFileName
                    File.WriteAllBytes(lDecodedFile, DecodedStringB)
                End If
                Return lDecodedFile
            End Get
        End Property

    End Class

    Public Class Mime

        Private ReadOnly lParts As New List(Of MIMEPart)

        Public Property MessageHeadersString() As String = ""
        Public Property Message() As String = ""

        ''' <summary>The parts of the decoded entity: the leaves of its multiparts, and each attached message
        ''' as one part.</summary>
        Public ReadOnly Property Parts() As List(Of MIMEPart)
            Get
                Return lParts
            End Get
        End Property

        ''' <summary>Decodes MessageHeadersString and Message (one character per byte) into Parts.</summary>
        Public Sub DecodeFromString()
            Dim headers As String = If(MessageHeadersString, "")
            If headers <> "" AndAlso Not headers.EndsWith(vbLf) Then headers &= vbCrLf
            Dim bytes() As Byte = MailText.Latin1.GetBytes(headers & vbCrLf & If(Message, ""))
            lParts.Clear()
            Using ms As New MemoryStream(bytes)
                Dim entity As MimeKit.MimeEntity = MimeKit.MimeEntity.Load(ms)
                ' An entity that is itself a message is read through to that message's body.
                While TypeOf entity Is MimeKit.MessagePart
                    entity = CType(entity, MimeKit.MessagePart).Message.Body
                End While
                AddParts(entity)
            End Using
        End Sub

        Private Sub AddParts(ByVal entity As MimeKit.MimeEntity)
            Dim multi As MimeKit.Multipart = TryCast(entity, MimeKit.Multipart)
            If multi Is Nothing Then
                lParts.Add(New MIMEPart(entity))
            Else
                For Each child As MimeKit.MimeEntity In multi
                    AddParts(child)
                Next
            End If
        End Sub

    End Class

#End Region

End Namespace
