Option Explicit On

Friend Module modKillProcess

  ''' <summary>
  ''' Data(1) is either a process ID or a regex pattern matched against process names. Every match
  ''' is killed.
  ''' </summary>
  Friend Sub RunKillProcess(ByVal Data() As String, ByVal orgData() As String)

    On Error GoTo ErrHandler

    Dim objProcess As Process
    Dim procarry() As Process

    procarry = Process.GetProcesses

    ' Test if parameter is numeric
    If Not IsNumeric(Data(1)) Then ' String

      ' The pattern is unanchored and matches anywhere in the name: "word" also hits "winword".
      For Each objProcess In procarry
        If System.Text.RegularExpressions.Regex.IsMatch(objProcess.ProcessName, Data(1)) Then ' Pattern Match
          ' An exception from Kill jumps to the handler and ends the loop, so later matches keep
          ' running.
          objProcess.Kill()
          modCommon.LogMessage("Killed processID: " & objProcess.Id.ToString & ", processNAME: " & objProcess.ProcessName, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
        End If
      Next

    Else ' Number

      For Each objProcess In procarry
        ' The ID is compared as text, so "0042" does not match ID 42.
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

End Module
