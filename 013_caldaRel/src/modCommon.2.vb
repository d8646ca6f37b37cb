Option Explicit On

''' <summary>
''' What this part's code uses from the common module beside modCommon.vb: the separators of the hosts'
''' data strings and the event-log and close helpers that modCommon calls.
''' </summary>
Partial Module modCommon

    ' The hosts' separators: "]|[" between fields or entries, "]~[" between a name and its group or
    ' description (SetupData is cut by 3 characters, the length of gCMD).
    Friend Const gCMD As String = "]|["
    Friend Const gCMD2 As String = "]~["
    Friend Const gVar2 As String = "]|["
    Friend Const gVar As String = "]~["
    ' Fields of the DBlogConfig string.
    Friend Const gDB As String = "#:#"

    Private Sub dbClose(ByVal strHandle As String)
        ' The wrappers own their connection, so dropping the object and its handle closes it.
        ' Errors are ignored, so a handle that was never opened is simply skipped.
        On Error Resume Next
        gDatabase(strHandle).dbCON = Nothing
        gDatabase.Remove(strHandle)
    End Sub

    Friend Sub LogEvent(ByVal Message As String, ByVal logType As EventLogEntryType)
        ' Errors are ignored so a failed event log write never reaches the caller.
        On Error Resume Next
        EventLog.WriteEntry(gInfo.ServiceName & gInstance, Message, logType)
    End Sub

End Module
