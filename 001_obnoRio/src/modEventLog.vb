Option Strict Off
Option Explicit On
Imports System.IO
Module modEventLog

#Region "Commands...."

    ''' <summary>
    ''' Data(1) is LOCAL or REMOTE, Data(2) the remote machine, Data(3) the log name.
    ''' </summary>
    Friend Sub RunClearEventLog(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Dim lEventLog As New EventLog(Data(3), GetMachine(Data))
        lEventLog.Clear()
        Call LogMessage("Eventlog [" & Data(3) & "] on [" & GetMachine(Data) & "] cleared", LogMessageEnum.eNormal, gAutoLog)

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

    ''' <summary>
    ''' Data(1) to Data(3) as for ClearEventLog; Data(4) is the output file. Each entry becomes one
    ''' tab-separated text line: time, type, source, event ID, message.
    ''' </summary>
    Friend Sub RunBackupEventLog(ByVal Data As String(), ByVal DataOrg As String())

        On Error GoTo ErrHandler

        Dim lEventLog As New EventLog(Data(3), GetMachine(Data))
        Dim lEntry As EventLogEntry
        Dim lWriter As New StreamWriter(Data(4), False)

        For Each lEntry In lEventLog.Entries
            lWriter.WriteLine(Format(lEntry.TimeGenerated, "yyyy-MM-dd HH:mm:ss") & vbTab & lEntry.EntryType.ToString & vbTab & lEntry.Source & vbTab & lEntry.InstanceId.ToString & vbTab & Replace(lEntry.Message, vbNewLine, " "))
        Next
        lWriter.Close()
        Call LogMessage(lEventLog.Entries.Count.ToString & " entries of eventlog [" & Data(3) & "] saved to [" & Data(4) & "]", LogMessageEnum.eNormal, gAutoLog)

        Exit Sub
ErrHandler:
        Call LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)

    End Sub

    Private Function GetMachine(ByVal Data As String()) As String
        If Data(1) = "REMOTE" Then Return Data(2)
        Return "."
    End Function

#End Region

End Module
