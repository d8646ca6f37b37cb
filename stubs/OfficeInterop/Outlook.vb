' Stand-in for Microsoft.Office.Interop.Outlook. Outlook (the host program and its mail store) is not
' rebuilt: an Application can be made and logged on to, but its mail store is empty (folders hold no
' items, no sync objects) and sending a message fails with a clear error.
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

    Public Enum OlSyncState
        olSyncStopped = 0
        olSyncStarted = 1
    End Enum

    Public Class Application
        Public ReadOnly Property Version As String = "0.0 (no Outlook on this machine)"

        Public Function GetNamespace(ByVal type As String) As [NameSpace]
            Return New [NameSpace]
        End Function

        Public Function CreateItem(ByVal itemType As OlItemType) As MailItem
            Return New MailItem
        End Function

        Public Sub Quit()
        End Sub
    End Class

    Public Class [NameSpace]
        Public ReadOnly Property Folders As New Folders
        Public ReadOnly Property SyncObjects As New List(Of SyncObject)

        Public Sub Logon(Optional ByVal profile As Object = Nothing, Optional ByVal password As Object = Nothing, Optional ByVal showDialog As Object = Nothing, Optional ByVal newSession As Object = Nothing)
        End Sub

        Public Sub Logoff()
        End Sub

        Public Function GetDefaultFolder(ByVal folderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder(folderType.ToString().Substring(8))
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
        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
        Public ReadOnly Property Folders As New Folders
        Public ReadOnly Property Items As New List(Of Object)

        Public ReadOnly Property FolderPath() As String
            Get
                Return "\\" & Name
            End Get
        End Property
    End Class

    Public Class Attachment
        Public Property FileName As String = ""

        Public Sub SaveAsFile(ByVal path As String)
            Throw New NotSupportedException("Outlook is not installed on this machine.")
        End Sub
    End Class

    Public Class Attachments
        Inherits List(Of Attachment)
    End Class

    Public Class MailItem
        Public Property [To] As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property SenderEmailAddress As String = ""
        Public Property ReceivedTime As Date
        Public Property Importance As OlImportance = OlImportance.olImportanceNormal
        Public ReadOnly Property Attachments As New Attachments

        Public Sub Send()
            Throw New NotSupportedException("The message cannot be sent: Outlook is not installed on this machine.")
        End Sub

        Public Sub Delete()
        End Sub

        Public Function Forward() As MailItem
            Return New MailItem With {.Subject = "FW: " & Subject, .Body = Body}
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
