' Applies up to four search-and-replace pairs to each line of a text file, writing the result back
' over the source or to a separate file. RunReplaceText reads line by line, passes each line
' through SearchReplace once per pair, and writes it out. SearchReplace picks plain or
' regular-expression matching and logs each change. For write-back, output goes to a temporary
' file copied over the source once both streams close. On error, CloseAndDeleteTemp releases the
' streams and that temporary file.
Imports System.IO
Imports System.Text
Imports VB = Microsoft.VisualBasic

Module modReplaceText

    Friend Sub RunReplaceText(ByVal Data() As String, ByVal orgData() As String)

        Dim sTempfile As String = ""
        ' One-based line number, used by SearchReplace only in its log messages.
        Dim lCount As Integer = 1
        Dim sLine As String = ""
        Dim bNormal As Boolean = False
        Dim bCaseSensitive As Boolean = False
        Dim lLine As Integer = 0
        Dim sSourceBookmark As String = ""
        Dim sDestinBookmark As String = ""
        Dim sr As IO.StreamReader = Nothing
        Dim sw As IO.StreamWriter = Nothing

        On Error GoTo PROC_ERR

        LogMessage("Searching & replacing strings in [" & Data(1) & "].....", LogMessageEnum.eNormal, gAutoLog)

        'Get options
        If Data(9) = "1" Then bNormal = CBool(CInt(Data(9)))
        If Data(6) = "1" Then bCaseSensitive = CBool(CInt(Data(6)))

        'Create a temp file to read/write to
        If Data(8) = "1" Then
            'Write results back to original sourcefile
            sTempfile = System.IO.Path.GetTempFileName
        Else
            'Write results to specified destination
            sTempfile = Data(7)
        End If

        Dim SourceFile As New FileInfo(Data(1))

        'Create the reader & writer
        sr = New IO.StreamReader(Data(1), System.Text.Encoding.Default)
        ' The writer opens in append mode, so an existing destination in Data(7) keeps its content
        ' and the new lines follow it.
        sw = New IO.StreamWriter(sTempfile, True, System.Text.Encoding.Default)

        'Do the replacing
        While Not sr.EndOfStream
            sLine = sr.ReadLine
            'Searches
            sLine = SearchReplace(sLine, lCount, Data(2), Data(3), bNormal, bCaseSensitive)
            sLine = SearchReplace(sLine, lCount, Data(4), Data(5), bNormal, bCaseSensitive)
            sLine = SearchReplace(sLine, lCount, Data(10), Data(11), bNormal, bCaseSensitive)
            sLine = SearchReplace(sLine, lCount, Data(12), Data(13), bNormal, bCaseSensitive)
            'Writes
            sw.WriteLine(sLine)
            lCount = lCount + 1
        End While

        sr.Close()
        sw.Close()

        If Data(8) = "1" Then
            'Copy to original sourcefile from temp file
            File.Copy(sTempfile, Data(1), True)
            LogMessage("Results written to sourcefile", LogMessageEnum.eNormal, gAutoLog)

            'Get rid of temp file
            File.Delete(sTempfile)
        Else
            LogMessage("Results written to [" & Data(7) & "]", LogMessageEnum.eNormal, gAutoLog)
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
        ' The temporary file is deleted only in write-back mode; a partly written destination
        ' stays in place.
        CloseAndDeleteTemp(sr, sw, If(Data(8) = "1", sTempfile, ""))
        GoTo PROC_EXIT

    End Sub

    ''' <summary>
    ''' Each step has its own Try, so a failure closing one stream does not stop the rest of the
    ''' cleanup.
    ''' </summary>
    Private Sub CloseAndDeleteTemp(ByVal sr As IO.StreamReader, ByVal sw As IO.StreamWriter, ByVal sTempfile As String)
        Try
            If sr IsNot Nothing Then sr.Close()
        Catch
        End Try
        Try
            If sw IsNot Nothing Then sw.Close()
        Catch
        End Try
        Try
            If sTempfile <> "" Then File.Delete(sTempfile)
        Catch
        End Try
    End Sub

    Private Function SearchReplace(ByVal strLine As String, ByVal lLine As Integer, ByVal strSearch As String, ByVal strReplace As String, ByVal bNormal As Boolean, ByVal bCaseSensitive As Boolean) As String

        On Error GoTo PROC_ERR

        ' An empty search string returns the line unchanged, letting unused pairs pass through.
        If strSearch <> "" Then
            If bNormal Then
                'Normal (old) replacing code
                If bCaseSensitive Then
                    ' InStr gives a 1-based position or 0, so any match counts as True;
                    ' String.Replace then replaces every exact-case occurrence.
                    If InStr(strLine, strSearch, CompareMethod.Binary) Then
                        strLine = strLine.Replace(strSearch, strReplace)

                        'Message
                        LogMessage("   -> line-" & lLine.ToString & ": changed [" & strSearch & "] to [" & strReplace & "]", LogMessageEnum.eNormal, gAutoLog)
                    End If
                Else
                    If InStr(strLine, strSearch, CompareMethod.Text) Then
                        ' VB Replace with Text comparison replaces every occurrence regardless of
                        ' case.
                        strLine = Replace(strLine, strSearch, strReplace, , , CompareMethod.Text)

                        'Message
                        LogMessage("   -> line-" & lLine.ToString & ": changed [" & strSearch & "] to [" & strReplace & "]", LogMessageEnum.eNormal, gAutoLog)
                    End If
                End If
            Else
                'RegEx-ing
                If bCaseSensitive Then
                    If System.Text.RegularExpressions.Regex.IsMatch(strLine, strSearch) Then
                        ' In regex mode strReplace may use group references; example: search
                        ' "(\d+)" with replacement "<$1>" turns "a12" into "a<12>".
                        strLine = System.Text.RegularExpressions.Regex.Replace(strLine, strSearch, strReplace)

                        'Message
                        LogMessage("   -> line-" & lLine.ToString & ": changed [" & strSearch & "] to [" & strReplace & "]", LogMessageEnum.eNormal, gAutoLog)
                    End If
                Else
                    If System.Text.RegularExpressions.Regex.IsMatch(strLine, strSearch, RegularExpressions.RegexOptions.IgnoreCase) Then

                        strLine = System.Text.RegularExpressions.Regex.Replace(strLine, strSearch, strReplace, RegularExpressions.RegexOptions.IgnoreCase)

                        'Message
                        LogMessage("   -> line-" & lLine.ToString & ": changed [" & strSearch & "] to [" & strReplace & "" & "]", LogMessageEnum.eNormal, gAutoLog)
                    End If
                End If
            End If
        End If

PROC_EXIT:
        'Return it
        Return strLine

' An invalid pattern lands here, and the line is returned as it stood before this pair, so
' processing goes on.
PROC_ERR:
        LogMessage("Error in SearchReplace: " & Err.Description, LogMessageEnum.eError, True)
        GoTo PROC_EXIT

    End Function

End Module
