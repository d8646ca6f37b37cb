''' <summary>
''' The event-log and close helpers that modCommon calls and no file of this part holds.
''' </summary>
Partial Module modCommon

    Private Sub dbClose(ByVal strHandle As String)
        ' Errors are ignored, so a handle that was never opened is simply skipped.
        On Error Resume Next
        gDatabase(strHandle).dbCON.Close()
        gDatabase(strHandle).dbCON = Nothing
        gDatabase.Remove(strHandle)
    End Sub

    Friend Sub LogEvent(ByVal Message As String, ByVal logType As EventLogEntryType)
        ' Errors are ignored so a failed event log write never reaches the caller.
        On Error Resume Next
        EventLog.WriteEntry(gInfo.ServiceName & gInstance, Message, logType)
    End Sub

End Module
