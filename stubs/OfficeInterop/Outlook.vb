' Stand-in for Microsoft.Office.Interop.Outlook. Outlook (the host program) is not rebuilt: CreateObject("Outlook.Application")
' makes this Application (by its ProgId), and its mail store is a folder of this machine, named by the environment
' variable OUTLOOK_STORE (else <local application data>/Outlook). Each subfolder is an Outlook folder (Inbox, Outbox,
' Sent Items, Deleted Items, Drafts, or any other) and each .eml file in it a mail, read and written through MimeKit.
' Send puts the mail into Outbox (there is no transport); Delete moves a mail to Deleted Items, or removes it from there.
Imports System.IO
Imports System.Runtime.InteropServices
Imports MimeKit

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlDefaultFolders
        olFolderDeletedItems = 3
        olFolderOutbox = 4
        olFolderSentMail = 5
        olFolderInbox = 6
        olFolderDrafts = 16
    End Enum

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Enum OlImportance
        olImportanceLow = 0
        olImportanceNormal = 1
        olImportanceHigh = 2
    End Enum

    Public Enum OlMailRecipientType
        olTo = 1
        olCC = 2
        olBCC = 3
    End Enum

    Public Enum OlSyncState
        olSyncStopped = 0
        olSyncStarted = 1
    End Enum

    <ProgId("Outlook.Application")>
    Public Class Application
        Public ReadOnly Property Version As String = "16.0 (stand-in)"

        Public Function GetNamespace(ByVal type As String) As [NameSpace]
            Return New [NameSpace]
        End Function

        Public Function CreateItem(ByVal itemType As OlItemType) As MailItem
            Return New MailItem(New MimeMessage, Nothing)
        End Function

        Public Sub Quit()
        End Sub
    End Class

    Public Class [NameSpace]
        ''' <summary>No sync objects: the store is local, there is nothing to send or receive.</summary>
        Public ReadOnly Property SyncObjects As New List(Of SyncObject)

        Friend Shared ReadOnly Property StorePath As String
            Get
                Dim p As String = Environment.GetEnvironmentVariable("OUTLOOK_STORE")
                If String.IsNullOrEmpty(p) Then p = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook")
                Directory.CreateDirectory(p)
                Return Path.GetFullPath(p)
            End Get
        End Property

        ''' <summary>The top-level folders: the store, named as its folder.</summary>
        Public ReadOnly Property Folders As Folders
            Get
                Return New Folders From {New MAPIFolder(StorePath, "\\" & Path.GetFileName(StorePath))}
            End Get
        End Property

        Public Sub Logon(Optional ByVal profile As Object = Nothing, Optional ByVal password As Object = Nothing, Optional ByVal showDialog As Object = Nothing, Optional ByVal newSession As Object = Nothing)
        End Sub

        Public Sub Logoff()
        End Sub

        Public Function GetDefaultFolder(ByVal folderType As OlDefaultFolders) As MAPIFolder
            Return DefaultFolder(folderType)
        End Function

        Friend Shared Function DefaultFolder(ByVal folderType As OlDefaultFolders) As MAPIFolder
            Dim name As String = folderType.ToString().Substring(8)
            Select Case folderType
                Case OlDefaultFolders.olFolderDeletedItems : name = "Deleted Items"
                Case OlDefaultFolders.olFolderSentMail : name = "Sent Items"
            End Select
            Dim dir As String = Path.Combine(StorePath, name)
            Directory.CreateDirectory(dir)
            Return New MAPIFolder(dir, "\\" & Path.GetFileName(StorePath) & "\" & name)
        End Function
    End Class

    Public Class Folders
        Inherits List(Of MAPIFolder)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As MAPIFolder
            Get
                Dim f As MAPIFolder = Find(Function(x) String.Equals(x.Name, name, StringComparison.OrdinalIgnoreCase))
                If f Is Nothing Then Throw New ArgumentException("The folder " & name & " does not exist.")
                Return f
            End Get
        End Property
    End Class

    Public Class MAPIFolder
        Private ReadOnly lDir As String

        Friend Sub New(ByVal dir As String, ByVal folderPath As String)
            lDir = dir
            Me.FolderPath = folderPath
        End Sub

        Public ReadOnly Property FolderPath As String

        Public ReadOnly Property Name As String
            Get
                Return Path.GetFileName(lDir)
            End Get
        End Property

        Public ReadOnly Property Folders As Folders
            Get
                Dim list As New Folders
                For Each d As String In Directory.GetDirectories(lDir).OrderBy(Function(x) x)
                    list.Add(New MAPIFolder(d, FolderPath & "\" & Path.GetFileName(d)))
                Next
                Return list
            End Get
        End Property

        ''' <summary>The mails of the folder, in the order of their file names. As in Outlook, each step of an
        ''' enumeration takes the next position in the folder as it is then, so a mail deleted meanwhile moves
        ''' the later ones up one place.</summary>
        Public ReadOnly Property Items As IEnumerable(Of Object)
            Get
                Return ItemsOf(lDir)
            End Get
        End Property

        Private Shared Iterator Function ItemsOf(ByVal dir As String) As IEnumerable(Of Object)
            Dim i As Integer = 0
            Do
                Dim files As String() = Directory.GetFiles(dir, "*.eml").OrderBy(Function(x) x).ToArray()
                If i >= files.Length Then Return
                Yield New MailItem(MimeMessage.Load(files(i)), files(i))
                i += 1
            Loop
        End Function
    End Class

    Public Class Recipient
        Public Property Name As String = ""
        Public Property Type As Integer = OlMailRecipientType.olTo
        Public Property Resolved As Boolean

        ''' <summary>A recipient is resolved when its name is a mail address.</summary>
        Public Function Resolve() As Boolean
            Dim a As MailboxAddress = Nothing
            Resolved = MailboxAddress.TryParse(Name, a)
            Return Resolved
        End Function
    End Class

    ''' <summary>1-based, as Outlook's collections are.</summary>
    Public Class Recipients
        Private ReadOnly lItems As New List(Of Recipient)

        Public ReadOnly Property Count As Integer
            Get
                Return lItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Recipient
            Get
                Return lItems(index - 1)
            End Get
        End Property

        Public Function Add(ByVal name As String) As Recipient
            Dim r As New Recipient With {.Name = name}
            lItems.Add(r)
            Return r
        End Function

        Public Function ResolveAll() As Boolean
            Return lItems.All(Function(r) r.Resolve())
        End Function
    End Class

    Public Class Attachment
        Friend Content As Byte()
        Public Property FileName As String = ""
        Public Property DisplayName As String = ""

        Public ReadOnly Property Size As Integer
            Get
                Return Content.Length
            End Get
        End Property

        Public Sub SaveAsFile(ByVal path As String)
            File.WriteAllBytes(path, Content)
        End Sub
    End Class

    ''' <summary>1-based, as Outlook's collections are.</summary>
    Public Class Attachments
        Private ReadOnly lItems As New List(Of Attachment)

        Public ReadOnly Property Count As Integer
            Get
                Return lItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Attachment
            Get
                Return lItems(index - 1)
            End Get
        End Property

        ''' <summary>Attaches a copy of the file Source; Type and Position are not kept.</summary>
        Public Function Add(ByVal source As Object, Optional ByVal type As Object = Nothing, Optional ByVal position As Object = Nothing, Optional ByVal displayName As Object = Nothing) As Attachment
            Dim a As New Attachment With {.Content = File.ReadAllBytes(CStr(source)), .FileName = Path.GetFileName(CStr(source))}
            a.DisplayName = If(displayName Is Nothing, a.FileName, CStr(displayName))
            lItems.Add(a)
            Return a
        End Function

        Friend Sub Add(ByVal a As Attachment)
            lItems.Add(a)
        End Sub
    End Class

    ''' <summary>A mail: a new one (no file) or one of a folder's .eml files.</summary>
    Public Class MailItem
        Private ReadOnly lMessage As MimeMessage
        Private ReadOnly lFile As String

        Friend Sub New(ByVal message As MimeMessage, ByVal file As String)
            lMessage = message
            lFile = file
            Body = If(message.TextBody, If(message.HtmlBody, ""))
            For Each part As MimePart In message.Attachments.OfType(Of MimePart)()
                Using s As New MemoryStream
                    part.Content.DecodeTo(s)
                    Attachments.Add(New Attachment With {.Content = s.ToArray(), .FileName = part.FileName, .DisplayName = part.FileName})
                End Using
            Next
            For Each t As Tuple(Of InternetAddressList, Integer) In {Tuple.Create(message.To, 1), Tuple.Create(message.Cc, 2), Tuple.Create(message.Bcc, 3)}
                For Each a As MailboxAddress In t.Item1.Mailboxes
                    Recipients.Add(a.Address).Type = t.Item2
                Next
            Next
        End Sub

        Public Property Body As String
        Public ReadOnly Property Recipients As New Recipients
        Public ReadOnly Property Attachments As New Attachments

        Public Property Subject As String
            Get
                Return If(lMessage.Subject, "")
            End Get
            Set(ByVal value As String)
                lMessage.Subject = value
            End Set
        End Property

        Public Property Importance As OlImportance
            Get
                Return CType(lMessage.Importance, OlImportance)
            End Get
            Set(ByVal value As OlImportance)
                lMessage.Importance = CType(value, MessageImportance)
            End Set
        End Property

        Public ReadOnly Property SenderName As String
            Get
                Dim m As MailboxAddress = lMessage.From.Mailboxes.FirstOrDefault()
                Return If(m Is Nothing, "", If(m.Name, ""))
            End Get
        End Property

        Public ReadOnly Property SenderEmailAddress As String
            Get
                Dim m As MailboxAddress = lMessage.From.Mailboxes.FirstOrDefault()
                Return If(m Is Nothing, "", m.Address)
            End Get
        End Property

        Public ReadOnly Property ReceivedTime As Date
            Get
                Return lMessage.Date.LocalDateTime
            End Get
        End Property

        ''' <summary>Read is kept in the mail's Status header, as mbox stores keep it.</summary>
        Public Property UnRead As Boolean
            Get
                Return Not If(lMessage.Headers("Status"), "").Contains("R")
            End Get
            Set(ByVal value As Boolean)
                If value Then lMessage.Headers.Remove("Status") Else lMessage.Headers("Status") = "RO"
                If lFile IsNot Nothing Then lMessage.WriteTo(lFile)
            End Set
        End Property

        ''' <summary>Puts the mail, with its recipients, body and attachments, into the Outbox.</summary>
        Public Sub Send()
            If Recipients.Count = 0 Then Throw New InvalidOperationException("The message has no recipients.")
            Dim m As New MimeMessage With {.Subject = Subject, .Importance = lMessage.Importance, .Date = DateTimeOffset.Now}
            m.From.AddRange(lMessage.From)
            For i As Integer = 1 To Recipients.Count
                Dim list As InternetAddressList = If(Recipients(i).Type = OlMailRecipientType.olCC, m.Cc, If(Recipients(i).Type = OlMailRecipientType.olBCC, m.Bcc, m.To))
                list.Add(MailboxAddress.Parse(Recipients(i).Name))
            Next
            Dim b As New BodyBuilder With {.TextBody = Body}
            For i As Integer = 1 To Attachments.Count
                b.Attachments.Add(Attachments(i).FileName, Attachments(i).Content)
            Next
            m.Body = b.ToMessageBody()
            m.WriteTo(NewFile(Path.Combine([NameSpace].StorePath, "Outbox")))
        End Sub

        ''' <summary>A new file name in that folder, made from the time.</summary>
        Private Shared Function NewFile(ByVal dir As String) As String
            Directory.CreateDirectory(dir)
            Dim f As String
            Do
                f = Path.Combine(dir, Date.Now.ToString("yyyyMMdd-HHmmss-fffffff") & ".eml")
            Loop While File.Exists(f)
            Return f
        End Function

        Public Sub Delete()
            If lFile Is Nothing Then Return
            Dim deleted As String = Path.Combine([NameSpace].StorePath, "Deleted Items")
            If String.Equals(Path.GetDirectoryName(lFile), deleted) Then
                File.Delete(lFile)
            Else
                File.Move(lFile, NewFile(deleted))
            End If
        End Sub

        ''' <summary>A new mail with this one's subject, body and attachments, and no recipients.</summary>
        Public Function Forward() As MailItem
            Dim f As New MailItem(New MimeMessage With {.Subject = "FW: " & Subject}, Nothing) With {.Body = Body}
            For i As Integer = 1 To Attachments.Count
                f.Attachments.Add(Attachments(i))
            Next
            Return f
        End Function
    End Class

    Public Class ReportItem
        Public Property Subject As String = ""
    End Class

    Public Class SyncObject
        Public Event SyncEnd()
        Public Event Progress(ByVal State As OlSyncState, ByVal Description As String, ByVal Value As Integer, ByVal Max As Integer)
        Public Event OnError(ByVal Code As Integer, ByVal Description As String)

        Public Sub Start()
            RaiseEvent SyncEnd()
        End Sub
    End Class

End Namespace
