' Changes the attributes and timestamps of the single file named in Data(1), each part enabled
' separately by Data(8) and Data(9). Attributes are built in lAttr, starting from zero for
' ABSOLUTE or from the current attributes for ADD and REMOVE, then written in one assignment. A
' log message is assembled alongside. New times come from a fixed value, an hour offset or the
' current time, and only the fields chosen by Data(12) and Data(13) are written. Errors log and
' exit, so attributes already set stay set if the timestamp step fails.
Imports System.IO
Imports VB = Microsoft.VisualBasic

Module modSetFileAttribute

    Friend Sub RunSetFileAttribute(ByVal Data() As String, ByVal orgData() As String)

        ' Stays zero, and is written as zero, when Data(7) holds none of the three modes.
        Dim lAttr As New System.IO.FileAttributes
        Dim sMsgText As String = ""
        Dim CreationTime, LastWriteTime As DateTime
        Dim newCreateTime, newLastWriteTime As New DateTime

        On Error GoTo PROC_ERR

        'Get fileproperties
        Dim file As New FileInfo(Data(1))
        'Handle attributes
        If Data(8) = "1" Then
            'Set current attributes
            Select Case Data(7)
                Case "ABSOLUTE"
                    sMsgText = "Attribute(s) of [" & Data(1) & "] set to "
                    ' Absolute mode discards the current attributes, so only the flags chosen
                    ' below remain.
                    lAttr = 0
                Case "ADD"
                    sMsgText = "Added attribute(s) ["
                    lAttr = file.Attributes
                Case "REMOVE"
                    sMsgText = "Subtracted attribute(s) ["
                    lAttr = file.Attributes
            End Select
            'Do the attributes themselves
            Select Case Data(7)
                Case "ABSOLUTE"
                    ' Data(2) to Data(6) select Normal, ReadOnly, Hidden, System and Archive, with
                    ' Normal offered only in this mode. Each flag is added at most once to zero,
                    ' so the sums combine distinct bits.
                    If Data(2) = "1" Then lAttr = lAttr + System.IO.FileAttributes.Normal : sMsgText = sMsgText & "Normal,"
                    If Data(3) = "1" Then lAttr = lAttr + System.IO.FileAttributes.ReadOnly : sMsgText = sMsgText & "ReadOnly,"
                    If Data(4) = "1" Then lAttr = lAttr + System.IO.FileAttributes.Hidden : sMsgText = sMsgText & "Hidden,"
                    If Data(5) = "1" Then lAttr = lAttr + System.IO.FileAttributes.System : sMsgText = sMsgText & "System,"
                    ' Archive is appended without a comma, so a trailing comma appears only when
                    ' it is not chosen, and that comma is cut below.
                    If Data(6) = "1" Then lAttr = lAttr + System.IO.FileAttributes.Archive : sMsgText = sMsgText & "Archive"

                    'Cut last comma if it exists
                    If VB.Right(sMsgText, 1) = "," Then
                        sMsgText = VB.Left(sMsgText, sMsgText.Length - 1)
                    End If

                Case "ADD"
                    If Data(3) = "1" Then
                        ' The check stops a set flag from being added again and carrying into the
                        ' next one; for example, ReadOnly + ReadOnly would give Hidden.
                        If (lAttr And System.IO.FileAttributes.ReadOnly) = 0 Then lAttr = lAttr + System.IO.FileAttributes.ReadOnly
                        sMsgText = sMsgText & "ReadOnly,"
                    End If
                    If Data(4) = "1" Then
                        If (lAttr And System.IO.FileAttributes.Hidden) = 0 Then lAttr = lAttr + System.IO.FileAttributes.Hidden
                        sMsgText = sMsgText & "Hidden,"
                    End If
                    If Data(5) = "1" Then
                        If (lAttr And System.IO.FileAttributes.System) = 0 Then lAttr = lAttr + System.IO.FileAttributes.System
                        sMsgText = sMsgText & "System,"
                    End If
                    If Data(6) = "1" Then
                        If (lAttr And System.IO.FileAttributes.Archive) = 0 Then lAttr = lAttr + System.IO.FileAttributes.Archive
                        sMsgText = sMsgText & "Archive"
                    End If

                    'Cut last comma if it exists
                    If VB.Right(sMsgText, 1) = "," Then
                        sMsgText = VB.Left(sMsgText, sMsgText.Length - 1)
                    End If
                    sMsgText = sMsgText & "] to [" & Data(1) & "]"

                Case "REMOVE"
                    If Data(3) = "1" Then
                        ' Subtracting only a set bit makes this a clear. Example: ReadOnly plus
                        ' Archive is 1 + 32 = 33. Removing ReadOnly gives 32, and removing it
                        ' again still leaves 32.
                        If CBool(lAttr And System.IO.FileAttributes.ReadOnly) Then lAttr = lAttr - System.IO.FileAttributes.ReadOnly
                        sMsgText = sMsgText & "ReadOnly,"
                    End If
                    If Data(4) = "1" Then
                        If CBool(lAttr And System.IO.FileAttributes.Hidden) Then lAttr = lAttr - System.IO.FileAttributes.Hidden
                        sMsgText = sMsgText & "Hidden,"
                    End If
                    If Data(5) = "1" Then
                        If CBool(lAttr And System.IO.FileAttributes.System) Then lAttr = lAttr - System.IO.FileAttributes.System
                        sMsgText = sMsgText & "System,"
                    End If
                    If Data(6) = "1" Then
                        If CBool(lAttr And System.IO.FileAttributes.Archive) Then lAttr = lAttr - System.IO.FileAttributes.Archive
                        sMsgText = sMsgText & "Archive"
                    End If

                    'Cut last comma if it exists
                    If VB.Right(sMsgText, 1) = "," Then
                        sMsgText = VB.Left(sMsgText, sMsgText.Length - 1)
                    End If
                    sMsgText = sMsgText & "] from [" & Data(1) & "]"

            End Select
            'Set attributes
            file.Attributes = lAttr
            LogMessage(sMsgText, LogMessageEnum.eNormal, gAutoLog)
        End If

        'Handle timestamp
        If Data(9) = "1" Then
            ' The original times are read before any change, so relative shifts start from the
            ' file's current values.
            CreationTime = file.CreationTime
            LastWriteTime = file.LastWriteTime

            Select Case Data(10)
                Case "ABSOLUTE"
                    sMsgText = "Timestamp of [" + Data(1) + "] set to [" + Data(11) + "], Absolute"
                    If Data(12) = "1" Then
                        ' CDate reads Data(11) by the current culture's date rules; an unreadable
                        ' value raises an error before any timestamp is written.
                        newCreateTime = CDate(Data(11))
                    End If
                    If Data(13) = "1" Then
                        newLastWriteTime = CDate(Data(11))
                    End If

                Case "RELATIVE"
                    ' Data(11) is a whole number of hours, negative to move back. The message
                    ' shows the shifted creation time even when only the write time changes.
                    ' Example: creation 10:00 with "-2" shows 08:00.
                    sMsgText = "Timestamp of [" + Data(1) + "] set to [" + DateAdd(DateInterval.Hour, CInt(Data(11)), CreationTime).ToString + "], " + Data(11) + " hour(s), Relative"
                    If Data(12) = "1" Then
                        newCreateTime = DateAdd(DateInterval.Hour, CInt(Data(11)), CreationTime)
                    End If
                    If Data(13) = "1" Then
                        ' Each field shifts from its own original value, so the gap between the
                        ' two times is kept.
                        newLastWriteTime = DateAdd(DateInterval.Hour, CInt(Data(11)), LastWriteTime)
                    End If

                Case "TOUCH"
                    sMsgText = "Touched file [" + Data(1) + "]"
                    'File time to now (shows when file has been touched - fs date when it was
                    'introduced into the fs).
                    If Data(12) = "1" Then
                        ' Each DateTime.Now is a separate call, so the two new times can differ
                        ' slightly.
                        newCreateTime = DateTime.Now
                    End If
                    If Data(13) = "1" Then
                        newLastWriteTime = DateTime.Now
                    End If

            End Select

            'Change values
            If Data(12) = "1" Then file.CreationTime = newCreateTime
            ' An unchosen field is never assigned and keeps its current value on disk.
            If Data(13) = "1" Then file.LastWriteTime = newLastWriteTime

            'Message
            LogMessage(sMsgText, LogMessageEnum.eNormal, gAutoLog)
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        LogMessage(">>> ERROR in " & gCommandName & ": " & Err.Description, LogMessageEnum.eError, True)
        GoTo PROC_EXIT

    End Sub
End Module
