Option Explicit On

''' <summary>
''' The event-log and close helpers modCommon calls, which no file of this part held (012, 013, 014,
''' 016 and 017 compile this file too).
''' </summary>
Partial Module modCommon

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
