' Copies the lines of a log file that contain any of a set of keywords into another file and logs
' how many matched. RunFilterLog reads Data(1), splits keywords from Data(2) on semicolons, and
' writes to Data(3), appending unless Data(4) is "0", in which case the output file is deleted
' first.
Option Strict Off
Option Explicit On

Imports System.IO

Module modFilterLog

    Friend Sub RunFilterLog(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHandler

        Dim intFound As Integer
        Dim oFileRead As StreamReader
        Dim oFileWrite As StreamWriter

        LogMessage("Processing logfile [" & Data(1) & "]...", LogMessageEnum.eNormal, gAutoLog)
       
        intFound = 0

        oFileRead = New StreamReader(Data(1), System.Text.Encoding.Default)
        If Data(4) = "0" Then ' Overwrite
            If System.IO.File.Exists(Data(3)) Then System.IO.File.Delete(Data(3))
        End If
        oFileWrite = New StreamWriter(Data(3), True, System.Text.Encoding.Default)

        Do Until oFileRead.EndOfStream ' Read till end
            Dim logLine As String
            logLine = oFileRead.ReadLine
            ' A line is written only once even if several keys match, because the loop exits on
            ' the first match. An empty key, as left by a trailing semicolon, matches every line.
            For Each errorkey As String In Data(2).Split(";")
                If logLine.Contains(errorkey) Then
                    oFileWrite.WriteLine(logLine)
                    intFound = intFound + 1
                    Exit For
                End If
            Next
        Loop
        oFileRead.Close()
        oFileWrite.Close()
        
        ' Nothing is logged when no line matched.
        If intFound = 1 Then
            LogMessage("1 match found", LogMessageEnum.eNormal, gAutoLog)
        ElseIf intFound > 1 Then
            LogMessage(intFound.ToString & " matches found", LogMessageEnum.eNormal, gAutoLog)
        End If
        

        Exit Sub

ErrHandler:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
        ' Closes whichever streams were opened before the error.
        If oFileRead IsNot Nothing Then oFileRead.Close()
        If oFileWrite IsNot Nothing Then oFileWrite.Close()

    End Sub

End Module
