Option Explicit On

''' <summary>
''' The string resources Outlook Send Mail reads by key: SR.GetString(key) gives the part's resource of
''' that name, or the key itself where the part has none.
''' </summary>
Friend NotInheritable Class SR

    Private Sub New()
    End Sub

    Friend Shared Function GetString(ByVal name As String) As String
        Dim value As String = My.Resources.ResourceManager.GetString(name)
        Return If(value, name)
    End Function

End Class

''' <summary>The keys SR.GetString is called with.</summary>
Module modSRkeys
    Friend Const BodyLineBreakReplace As String = "BodyLineBreakReplace"
    Friend Const BodyLineBreakSearch As String = "BodyLineBreakSearch"
    Friend Const MapiNamespace As String = "MapiNamespace"
    Friend Const MsgAttachment As String = "MsgAttachment"
    Friend Const MsgAttachmentSuffix As String = "MsgAttachmentSuffix"
    Friend Const MsgDefaultProfile As String = "MsgDefaultProfile"
    Friend Const MsgErrorPrefix As String = "MsgErrorPrefix"
    Friend Const MsgErrorSeparator As String = "MsgErrorSeparator"
    Friend Const MsgLogoff As String = "MsgLogoff"
    Friend Const MsgLogonDone As String = "MsgLogonDone"
    Friend Const MsgLogonError As String = "MsgLogonError"
    Friend Const MsgOutlookVersion As String = "MsgOutlookVersion"
    Friend Const MsgProfileNotFoundPrefix As String = "MsgProfileNotFoundPrefix"
    Friend Const MsgProfileNotFoundSuffix As String = "MsgProfileNotFoundSuffix"
    Friend Const MsgProfilePrefix As String = "MsgProfilePrefix"
    Friend Const MsgProfileSuffix As String = "MsgProfileSuffix"
    Friend Const MsgProfilesError As String = "MsgProfilesError"
    Friend Const MsgRecipientBcc As String = "MsgRecipientBcc"
    Friend Const MsgRecipientCc As String = "MsgRecipientCc"
    Friend Const MsgRecipientTo As String = "MsgRecipientTo"
    Friend Const MsgSendMailStart As String = "MsgSendMailStart"
    Friend Const MsgSubject As String = "MsgSubject"
    Friend Const MsgSyncDone As String = "MsgSyncDone"
    Friend Const MsgSyncError As String = "MsgSyncError"
    Friend Const MsgSyncErrorNoDescription As String = "MsgSyncErrorNoDescription"
    Friend Const MsgSyncException As String = "MsgSyncException"
    Friend Const MsgSyncFailed As String = "MsgSyncFailed"
    Friend Const MsgSyncProgress As String = "MsgSyncProgress"
    Friend Const MsgSyncTimeout As String = "MsgSyncTimeout"
    Friend Const OutlookProgId As String = "OutlookProgId"
    Friend Const PriorityHigh As String = "PriorityHigh"
    Friend Const PriorityLow As String = "PriorityLow"
    Friend Const PriorityNormal As String = "PriorityNormal"
End Module
