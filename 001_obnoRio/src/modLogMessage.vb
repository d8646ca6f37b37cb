Option Strict Off
Option Explicit On
Imports System.IO
Module modLogMessage

#Region "Commands...."

    ''' <summary>
    ''' Data(1) is the message; it always goes to the workflow log. Data(2) "1" also writes it to
    ''' the text file Data(3), which Data(4) "1" starts anew. Data(5) "1" writes it to the event log
    ''' as type Data(6) (Normal, Warning or Error) under the source name Data(7).
    ''' </summary>
    Friend Sub RunLogMessage(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Call LogMessage(Data(1), LogMessageEnum.eNormal, True)

        If Data(2) = "1" Then
            If Data(4) = "1" Then
                File.WriteAllText(Data(3), Data(1) & vbCrLf)
            Else
                File.AppendAllText(Data(3), Data(1) & vbCrLf)
            End If
            Call LogMessage("Message written to [" & Data(3) & "]", LogMessageEnum.eNormal, gAutoLog)
        End If

        If Data(5) = "1" Then
            Dim lType As EventLogEntryType = EventLogEntryType.Information
            If Data(6) = "Warning" Then lType = EventLogEntryType.Warning
            If Data(6) = "Error" Then lType = EventLogEntryType.Error
            EventLog.WriteEntry(Data(7), Data(1), lType)
            Call LogMessage("Message written to the event log as [" & Data(7) & "]", LogMessageEnum.eNormal, gAutoLog)
        End If

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

#End Region

End Module
