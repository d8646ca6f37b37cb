' Reads and edits job ticket text files made of "Name:Value" lines. RunJobTicket takes one ticket
' path and up to five names per action and applies them in a fixed order: reads into variables,
' then overwrites, then appends, then deletions, so the reads see the ticket as it was before this
' command changed it. Rewrites go through a side file named after the ticket with ".tmp" appended,
' which is copied over the ticket and then deleted. Names are used as regex patterns anchored at
' line start and followed by a colon, so regex characters in a name change what matches.
Option Explicit On

Imports System.Text.RegularExpressions.Regex
Imports System.IO

Friend Module modJobTicket

  ''' <summary>
  ''' Slots beyond the listed ones: read names at 2, 4, 6, 8, 10 with the target variable name taken
  ''' from DataOrg at the next odd index; write and add name/value pairs at 12–21 and 22–31; remove
  ''' names at 32–36. An empty name skips its slot, and a Data array shorter than 37 entries ends
  ''' the routine at the handler.
  ''' </summary>
  Friend Sub RunJobTicket(ByVal Data() As String, ByVal DataOrg() As String)
    ' 0 - command
    ' 1 - Jobticketname
    ' 2 - Get variable - search
    ' 3 - Get variable - value

    On Error GoTo ErrHandler

    modCommon.LogMessage("Jobticket: " & Data(1), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

    If Data(2) <> "" Then lSave2Variable(DataOrg(3), GetTicketVariable(Data(1), Data(2)), "READ", Data(2))
    If Data(4) <> "" Then lSave2Variable(DataOrg(5), GetTicketVariable(Data(1), Data(4)), "READ", Data(4))
    If Data(6) <> "" Then lSave2Variable(DataOrg(7), GetTicketVariable(Data(1), Data(6)), "READ", Data(6))
    If Data(8) <> "" Then lSave2Variable(DataOrg(9), GetTicketVariable(Data(1), Data(8)), "READ", Data(8))
    If Data(10) <> "" Then lSave2Variable(DataOrg(11), GetTicketVariable(Data(1), Data(10)), "READ", Data(10))

    If Data(12) <> "" Then TicketWriteValue(Data(1), Data(12), Data(13))
    If Data(14) <> "" Then TicketWriteValue(Data(1), Data(14), Data(15))
    If Data(16) <> "" Then TicketWriteValue(Data(1), Data(16), Data(17))
    If Data(18) <> "" Then TicketWriteValue(Data(1), Data(18), Data(19))
    If Data(20) <> "" Then TicketWriteValue(Data(1), Data(20), Data(21))

    If Data(22) <> "" Then TicketAddValue(Data(1), Data(22), Data(23))
    If Data(24) <> "" Then TicketAddValue(Data(1), Data(24), Data(25))
    If Data(26) <> "" Then TicketAddValue(Data(1), Data(26), Data(27))
    If Data(28) <> "" Then TicketAddValue(Data(1), Data(28), Data(29))
    If Data(30) <> "" Then TicketAddValue(Data(1), Data(30), Data(31))

    If Data(32) <> "" Then TicketRemoveValue(Data(1), Data(32))
    If Data(33) <> "" Then TicketRemoveValue(Data(1), Data(33))
    If Data(34) <> "" Then TicketRemoveValue(Data(1), Data(34))
    If Data(35) <> "" Then TicketRemoveValue(Data(1), Data(35))
    If Data(36) <> "" Then TicketRemoveValue(Data(1), Data(36))

    Exit Sub

ErrHandler:
    modCommon.LogMessage(">>> ERROR in " & modCommon.gCommandName & ": " & Err.Description, modCommon.LogMessageEnum.eError, True)

  End Sub

  '-------------------------------------------------
  ' GetTicketVariable (PUBLIC)
  '-------------------------------------------------
  Friend Function GetTicketVariable(ByVal JobticketFile As String, ByVal VarName As String, Optional ByVal bInteractive As Boolean = False) As String

    ' Returns the text after "Name:" on the first matching line, so "Size:10:20" read with name
    ' "Size" gives "10:20". A missing file or no match returns an empty string; after an error the
    ' handler logs (unless bInteractive) and the function ends without a Return, giving Nothing.
    On Error GoTo ErrHandler

    Dim srData As StreamReader
    Dim _Data As String

    If File.Exists(JobticketFile) Then

      srData = New StreamReader(JobticketFile, System.Text.Encoding.Default)
      Do Until srData.EndOfStream
        _Data = srData.ReadLine
        If IsMatch(_Data, "^" & VarName & ":") Then
          srData.Close()
          Return Replace(_Data, "(^" & VarName & ":)(.*)", "$2")
        End If
      Loop

      srData.Close()

    End If

    Return ""

ErrHandler:
    If bInteractive = False Then
      modCommon.LogMessage(">>> ERROR in GetTicketVariable: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    End If
    CloseStream(srData)

  End Function

  '-------------------------------------------------
  ' TicketWriteValue (PUBLIC)
  '-------------------------------------------------
  Friend Sub TicketWriteValue(ByVal JobticketFile As String, ByVal VarName As String, ByVal VarValue As String, Optional ByVal bInteractive As Boolean = False)

    ' Every line matching the name is replaced with "Name:Value", not only the first; lines that
    ' are empty or only spaces are dropped; if no line matches, nothing is added and the ticket is
    ' rewritten just without those blank lines.
    On Error GoTo ErrHandler

    Dim srData As StreamReader
    Dim swDataNew As StreamWriter

    Dim _Data As String

    Dim JobticketFileTmp As String = JobticketFile & ".tmp"

    If File.Exists(JobticketFile) Then

      srData = New StreamReader(JobticketFile, System.Text.Encoding.Default)
      swDataNew = New StreamWriter(JobticketFileTmp, False, System.Text.Encoding.Default)

      Do Until srData.EndOfStream

        _Data = srData.ReadLine

        ' Trim removes only spaces, so a line holding a tab is kept.
        If _Data.Trim(" "c) <> "" Then
          If IsMatch(_Data, "^" & VarName & ":") Then
            swDataNew.WriteLine(VarName & ":" & VarValue)
            If bInteractive = False Then
              modCommon.LogMessage("WRITE -> " & VarName & " = " & VarValue, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
            End If
          Else
            swDataNew.WriteLine(_Data)
          End If
        End If

      Loop

      srData.Close()
      swDataNew.Close()

      ' Both streams are closed before the copy so neither file is held open; the copy overwrites
      ' the ticket and the side file is then deleted.
      File.Copy(JobticketFileTmp, JobticketFile, True)
      File.Delete(JobticketFileTmp)

    End If

    Exit Sub

ErrHandler:
    If bInteractive = False Then
      modCommon.LogMessage(">>> ERROR in TicketWriteValue: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    End If
    CloseStream(srData)
    CloseStream(swDataNew)

  End Sub

  '-------------------------------------------------
  ' TicketAddValue (PUBLIC)
  '-------------------------------------------------
  Friend Sub TicketAddValue(ByVal JobticketFile As String, ByVal VarName As String, ByVal VarValue As String, Optional ByVal bInteractive As Boolean = False)

    ' Adds "Name:Value" only when no line already starts with that name; otherwise it logs a
    ' warning (unless bInteractive) and leaves the file untouched.
    On Error GoTo ErrHandler

    Dim srData As StreamReader
    Dim swData As StreamWriter
    Dim _Data As String

    If File.Exists(JobticketFile) Then
      srData = New StreamReader(JobticketFile, System.Text.Encoding.Default)

      Do Until srData.EndOfStream
        _Data = srData.ReadLine
        If IsMatch(_Data, "^" & VarName & ":") Then
          If bInteractive = False Then modCommon.LogMessage(">>> WARNING: Jobticket already contains variable [" & VarName & "]", modCommon.LogMessageEnum.eWarning, modCommon.gAutoLog)
          srData.Close()
          Exit Sub
        End If
      Loop

      srData.Close()

      swData = New StreamWriter(JobticketFile, True, System.Text.Encoding.Default)
      ' The leading line break keeps the new entry on its own line even when the ticket's last
      ' line has no line ending; the blank line this can leave is removed by RemoveEmptyLines.
      swData.WriteLine(vbCrLf & VarName & ":" & VarValue)
      If bInteractive = False Then
        modCommon.LogMessage("ADD -> " & VarName & " = " & VarValue, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
      End If
      swData.Close()

      RemoveEmptyLines(JobticketFile, bInteractive)
    End If

    Exit Sub

ErrHandler:
    If bInteractive = False Then
      modCommon.LogMessage(">>> ERROR in TicketAddValue: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    End If
    CloseStream(srData)
    CloseStream(swData)

  End Sub

  '-------------------------------------------------
  ' TicketRemoveValue (PUBLIC)
  '-------------------------------------------------
  Friend Sub TicketRemoveValue(ByVal JobticketFile As String, ByVal VarName As String, Optional ByVal bInteractive As Boolean = False)

    ' Deletes every line whose start matches the name and also drops blank or space-only lines,
    ' using the same side-file rewrite as TicketWriteValue; a name not present leaves only the
    ' blank-line cleanup.
    On Error GoTo ErrHandler

    Dim srData As StreamReader
    Dim swDataNew As StreamWriter

    Dim _Data As String

    Dim JobticketFileTmp As String = JobticketFile & ".tmp"

    If File.Exists(JobticketFile) Then

      srData = New StreamReader(JobticketFile, System.Text.Encoding.Default)
      swDataNew = New StreamWriter(JobticketFileTmp, False, System.Text.Encoding.Default)

      Do Until srData.EndOfStream

        _Data = srData.ReadLine

        If _Data.Trim(" "c) <> "" Then
          If IsMatch(_Data, "^" & VarName & ":") Then
            If bInteractive = False Then
              modCommon.LogMessage("REMOVE -> " & VarName, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
            End If
          Else
            swDataNew.WriteLine(_Data)
          End If
        End If

      Loop

      srData.Close()
      swDataNew.Close()

      File.Copy(JobticketFileTmp, JobticketFile, True)
      File.Delete(JobticketFileTmp)

    End If

    Exit Sub

ErrHandler:
    If bInteractive = False Then
      modCommon.LogMessage(">>> ERROR in TicketRemoveValue: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    End If
    CloseStream(srData)
    CloseStream(swDataNew)

  End Sub

  '-------------------------------------------------
  ' RemoveEmptyLines (PRIVATE)
  '-------------------------------------------------
  Private Sub RemoveEmptyLines(ByVal JobticketFile As String, ByVal bInteractive As Boolean)

    ' Copies the ticket through the side file keeping only lines that are not empty or all spaces;
    ' bInteractive comes from TicketAddValue and only silences the error log.
    On Error GoTo ErrHandler

    Dim srData As StreamReader
    Dim swDataNew As StreamWriter

    Dim _Data As String

    Dim JobticketFileTmp As String = JobticketFile & ".tmp"

    If File.Exists(JobticketFile) Then

      srData = New StreamReader(JobticketFile, System.Text.Encoding.Default)
      swDataNew = New StreamWriter(JobticketFileTmp, False, System.Text.Encoding.Default)

      Do Until srData.EndOfStream

        _Data = srData.ReadLine

        If _Data.Trim(" "c) <> "" Then
          swDataNew.WriteLine(_Data)
        End If

      Loop

      srData.Close()
      swDataNew.Close()

      File.Copy(JobticketFileTmp, JobticketFile, True)
      File.Delete(JobticketFileTmp)

    End If

    Exit Sub

ErrHandler:
    If bInteractive = False Then
      modCommon.LogMessage(">>> ERROR in RemoveEmptyLines: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    End If
    CloseStream(srData)
    CloseStream(swDataNew)

  End Sub

  '-------------------------------------------------
  ' CloseStream (PRIVATE)
  '-------------------------------------------------
  Private Sub CloseStream(ByVal oStream As IDisposable)
    ' The handlers call this for streams that may never have been created, hence the Nothing
    ' check; any error from Dispose is swallowed so cleanup cannot raise inside an error handler.
    If oStream Is Nothing Then Exit Sub
    Try
      oStream.Dispose()
    Catch
    End Try
  End Sub

  '-------------------------------------------------
  ' lSave2Variable (PRIVATE)
  '-------------------------------------------------
  Private Sub lSave2Variable(ByVal strVarName As String, ByVal strVarData As String, ByVal strTask As String, ByVal strTicketVar As String)
    ' Logs the ticket read as "READ -> name = value" and then stores the value under strVarName
    ' through modCommon.Save2Variable.
    modCommon.LogMessage(strTask & " -> " & strTicketVar & " = " & strVarData, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
    modCommon.Save2Variable(strVarName, strVarData)
  End Sub

End Module
