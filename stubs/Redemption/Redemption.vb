' Stand-in for the Redemption library (namespace Redemption), which reaches Outlook's mail store through
' MAPI: only the members the parts call. There is no MAPI and no Outlook here, so a SafeMailItem reads
' and writes the Outlook item it wraps (Item) by name, Send hands on to that item's Send, SaveAs writes
' the item as text, and MAPIUtils has no queues to flush.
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

    Public Class SafeRecipient
        Public Property Name As String = ""
        Public Property Type As Integer = 1
        Public Property Resolved As Boolean
    End Class

    Public Class SafeRecipients
        Inherits List(Of SafeRecipient)

        Public Overloads Function Add(ByVal name As String) As SafeRecipient
            Dim r As New SafeRecipient With {.Name = name}
            MyBase.Add(r)
            Return r
        End Function

        ''' <summary>Every recipient with an address counts as resolved.</summary>
        Public Function ResolveAll() As Boolean
            For Each r As SafeRecipient In Me
                r.Resolved = r.Name.Contains("@")
            Next
            Return TrueForAll(Function(r) r.Resolved)
        End Function
    End Class

    Public Class SafeAttachment
        Public Property FileName As String = ""
        Public Property Source As String = ""

        Public ReadOnly Property FileSize As Long
            Get
                Return If(File.Exists(Source), New FileInfo(Source).Length, 0)
            End Get
        End Property

        Public Sub SaveAsFile(ByVal path As String)
            File.Copy(Source, path, True)
        End Sub
    End Class

    ''' <summary>1-based, as Redemption's collections are.</summary>
    Public Class SafeAttachments
        Private ReadOnly lItems As New List(Of SafeAttachment)

        Public ReadOnly Property Count As Integer
            Get
                Return lItems.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As SafeAttachment
            Get
                Return lItems(index - 1)
            End Get
        End Property

        Public Function Add(ByVal source As String, Optional ByVal type As Object = Nothing, Optional ByVal position As Object = Nothing, Optional ByVal displayName As Object = Nothing) As SafeAttachment
            Dim a As New SafeAttachment With {.Source = source, .FileName = If(displayName Is Nothing, Path.GetFileName(source), CStr(displayName))}
            lItems.Add(a)
            Return a
        End Function
    End Class

    Public Class SafeMailItem

        ''' <summary>The Outlook item this object reads and sends.</summary>
        Public Property Item As Object
        Public ReadOnly Property Recipients As New SafeRecipients
        Public ReadOnly Property Attachments As New SafeAttachments
        Public Property ReadReceiptRequested As Boolean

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
