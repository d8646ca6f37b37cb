' Kills processes named by Data(1): a numeric value is compared with each process Id as text,
' anything else is used as a regex against process names. In the name branch each kill goes
' through TryKillProcess, so a failure is logged and the loop continues; in the Id branch a failed
' Kill jumps to the handler.
Option Explicit On

Friend Module modKillProcess

  Friend Sub RunKillProcess(ByVal Data() As String, ByVal orgData() As String)

    On Error GoTo ErrHandler

    Dim objProcess As Process
    Dim procarry() As Process

    procarry = Process.GetProcesses

    ' Test if parameter is numeric
    If Not IsNumeric(Data(1)) Then ' String

      ' The pattern is not anchored, so "note" matches both "notepad" and "onenote".
      For Each objProcess In procarry
        If System.Text.RegularExpressions.Regex.IsMatch(objProcess.ProcessName, Data(1)) Then ' Pattern Match
          ' A failed kill is logged and the loop goes on to the later matches.
          If TryKillProcess(objProcess) Then
            modCommon.LogMessage("Killed processID: " & objProcess.Id.ToString & ", processNAME: " & objProcess.ProcessName, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
          End If
        End If
      Next

    Else ' Number

      For Each objProcess In procarry
        ' The comparison is textual, so "012" passes IsNumeric but never equals an Id such as
        ' "12".
        If objProcess.Id.ToString = Data(1) Then
          objProcess.Kill()
          modCommon.LogMessage("Killed processID: " & objProcess.Id.ToString & ", processNAME: " & objProcess.ProcessName, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
        End If
      Next

    End If

    Exit Sub

ErrHandler:
    modCommon.LogMessage(">>> ERROR in " & modCommon.gCommandName & ": " & Err.Description, modCommon.LogMessageEnum.eError, True)

  End Sub

  Private Function TryKillProcess(ByVal objProcess As Process) As Boolean
    Try
      objProcess.Kill()
      Return True
    Catch ex As Exception
      modCommon.LogMessage(">>> ERROR in " & modCommon.gCommandName & ": " & ex.Message, modCommon.LogMessageEnum.eError, True)
      Return False
    End Try
  End Function

End Module
