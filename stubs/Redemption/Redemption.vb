' Stand-in for the Redemption library (namespace Redemption), which reaches Outlook's mail store through
' MAPI: only the members the parts call. There is no MAPI here, so a SafeMailItem reads and writes the
' Outlook item it wraps (Item, from the Outlook stand-in in stubs/OfficeInterop) by name: its recipients and
' attachments are the item's, Send hands on to the item's Send, SaveAs writes the item as text; MAPIUtils
' has no queues to flush.
Imports System.IO
Imports System.Text

Namespace Redemption

    Public Enum FlushQueuesEnum
        fqUpload = 1
        fqDownload = 2
        fqUploadDownload = 3
    End Enum

    Public Enum rdoSaveAsType
        olTXT = 0
        olRTF = 1
        olMSG = 3
        olHTML = 5
    End Enum

    Public Class MAPIUtils
        Public Sub FlushQueues(Optional ByVal queues As FlushQueuesEnum = FlushQueuesEnum.fqUploadDownload)
        End Sub

        Public Sub FlushOutbox(Optional ByVal queues As FlushQueuesEnum = FlushQueuesEnum.fqUpload)
        End Sub

        Public Sub CleanupLocalObjects()
        End Sub

        Public Sub QuitOutlook()
        End Sub
    End Class

    ''' <summary>A recipient of the wrapped item.</summary>
    Public Class SafeRecipient
        Private ReadOnly lInner As Object

        Friend Sub New(ByVal inner As Object)
            lInner = inner
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return CStr(lInner.Name)
            End Get
        End Property

        Public Property Type As Integer
            Get
                Return CInt(lInner.Type)
            End Get
            Set(ByVal value As Integer)
                lInner.Type = value
            End Set
        End Property
    End Class

    ''' <summary>The recipients of the wrapped item.</summary>
    Public Class SafeRecipients
        Private ReadOnly lInner As Object

        Friend Sub New(ByVal inner As Object)
            lInner = inner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return CInt(lInner.Count)
            End Get
        End Property

        Public Function Add(ByVal name As String) As SafeRecipient
            Return New SafeRecipient(lInner.Add(name))
        End Function

        Public Function ResolveAll() As Boolean
            Return CBool(lInner.ResolveAll())
        End Function
    End Class

    ''' <summary>An attachment of the wrapped item.</summary>
    Public Class SafeAttachment
        Private ReadOnly lInner As Object

        Friend Sub New(ByVal inner As Object)
            lInner = inner
        End Sub

        Public ReadOnly Property FileName As String
            Get
                Return CStr(lInner.FileName)
            End Get
        End Property

        Public ReadOnly Property FileSize As Integer
            Get
                Return CInt(lInner.Size)
            End Get
        End Property

        Public Sub SaveAsFile(ByVal path As String)
            lInner.SaveAsFile(path)
        End Sub
    End Class

    ''' <summary>The attachments of the wrapped item; 1-based, as Redemption's collections are.</summary>
    Public Class SafeAttachments
        Private ReadOnly lInner As Object

        Friend Sub New(ByVal inner As Object)
            lInner = inner
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return CInt(lInner.Count)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As SafeAttachment
            Get
                Return New SafeAttachment(lInner(index))
            End Get
        End Property

        Public Function Add(ByVal source As String, Optional ByVal type As Object = Nothing, Optional ByVal position As Object = Nothing, Optional ByVal displayName As Object = Nothing) As SafeAttachment
            Return New SafeAttachment(lInner.Add(source, type, position, displayName))
        End Function
    End Class

    Public Class SafeMailItem

        ''' <summary>The Outlook item this object reads and sends.</summary>
        Public Property Item As Object
        Public Property ReadReceiptRequested As Boolean

        Public ReadOnly Property Recipients As SafeRecipients
            Get
                Return New SafeRecipients(CallByName(Item, "Recipients", CallType.Get))
            End Get
        End Property

        Public ReadOnly Property Attachments As SafeAttachments
            Get
                Return New SafeAttachments(CallByName(Item, "Attachments", CallType.Get))
            End Get
        End Property

        Private Function Read(ByVal name As String) As Object
            If Item Is Nothing Then Return ""
            Try
                Return CallByName(Item, name, CallType.Get)
            Catch ex As MissingMemberException
                Return ""
            End Try
        End Function

        Private Sub Write(ByVal name As String, ByVal value As Object)
            If Item IsNot Nothing Then CallByName(Item, name, CallType.Let, value)
        End Sub

        Public ReadOnly Property SenderName As String
            Get
                Return CStr(Read("SenderName"))
            End Get
        End Property

        Public ReadOnly Property SenderEmailAddress As String
            Get
                Return CStr(Read("SenderEmailAddress"))
            End Get
        End Property

        Public Property Subject As String
            Get
                Return CStr(Read("Subject"))
            End Get
            Set(ByVal value As String)
                Write("Subject", value)
            End Set
        End Property

        Public Property Body As String
            Get
                Return CStr(Read("Body"))
            End Get
            Set(ByVal value As String)
                Write("Body", value)
            End Set
        End Property

        Public Property Importance As Object
            Get
                Return Read("Importance")
            End Get
            Set(ByVal value As Object)
                Write("Importance", value)
            End Set
        End Property

        ''' <summary>Writes the item as text: sender, subject, a blank line and the body.</summary>
        Public Sub SaveAs(ByVal path As String, Optional ByVal type As rdoSaveAsType = rdoSaveAsType.olTXT)
            Dim text As New StringBuilder
            text.AppendLine("From: " & SenderName & " <" & SenderEmailAddress & ">")
            text.AppendLine("Subject: " & Subject)
            text.AppendLine()
            text.Append(Body)
            File.WriteAllText(path, text.ToString)
        End Sub

        Public Sub Send()
            If Item Is Nothing Then Throw New InvalidOperationException("No Outlook item to send.")
            CallByName(Item, "Send", CallType.Method)
        End Sub

    End Class

End Namespace
