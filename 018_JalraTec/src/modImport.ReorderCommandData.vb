Imports System.IO
Partial Module modImport

#Region "Support Functions"

#Region "Load File Into DataTable"
    ''' <summary>Convert command structure from 1.0 to 2.0</summary>
    ''' <param name="strCommandData">Contains the incoming command string</param>
    ''' <remarks></remarks>
    Private Function ReorderCommandData(ByVal strCommandData() As String) As String()

        ' Converts one command record from the old layout to the new one. In the old layout, slot
        ' 0 holds the command name and the parameters start at slot 3. In the new layout, slot 0
        ' holds the name and the parameters start at slot 1, so a straight copy moves old index n
        ' to new index n - 2. Any runtime error jumps to the handler at the end. Typical causes
        ' are an IndexOutOfRangeException when the record has fewer fields than its case reads, or
        ' an ArgumentOutOfRangeException from Substring on a short flag string. The handler shows
        ' a message box and the function ends without a return value, so the caller receives
        ' Nothing instead of an array.
        On Error GoTo ReorderCommandData_Error
        'Declarations
        Dim strNewString(0) As String
        Dim intLoop As Integer
        Dim strReturn() As String
        Dim strOutputLine As String
        'Put a switch here based on the command name
        Select Case strCommandData(0).ToUpper
            Case Is = "COLLECTERRORS"
                ReDim strNewString(2)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 4
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "DOWHILE"
                ReDim strNewString(11)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    ' Old slots 3..13 land in new slots 1..11. The nested command name tested
                    ' below (slot 11) therefore comes from old slot 13, and its parameters (slot
                    ' 9) from old slot 11.
                    For intLoop = 3 To 13
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Condition 1
                    Next intLoop
                    'First, parse into new format
                    If strNewString.GetValue(11) <> "" Then
                        ' Builds a nested command in the old layout and converts it by calling
                        ' this function again. Slot 11 holds the nested command's name and slot 9
                        ' holds its parameters. The "}|{}|{}|{" joiner inserts two empty fields,
                        ' so after Split the parameters start at old index 3 as the cases expect.
                        ' Example: name "SLEEP" and parameters "5}|{x" split into {"SLEEP", "",
                        ' "", "5", "x"}. The converted array goes through InitNewCommandsSub, and
                        ' that result replaces slot 9. An error inside the nested call is reported
                        ' by that call's own message box, and its Nothing result is what gets
                        ' passed on. Recursion goes as deep as the nesting in the data.
                        strNewString.SetValue(InitNewCommandsSub(ReorderCommandData(Split(String.Concat(strNewString.GetValue(11), "}|{}|{}|{", strNewString.GetValue(9)), "}|{", -1, CompareMethod.Text))), 9)
                    End If
                    'Convert Object Names
                    strNewString.SetValue(CorrectName(strNewString.GetValue(5)), 5)
                End With
            ' Both old names become StopDaemon. Only slot 0 is read, so a record with just the
            ' name converts without error.
            Case Is = "ENDDAEMON", "STOPDAEMON"
                ReDim strNewString(1)
                With strNewString
                    .SetValue("StopDaemon", 0) 'Command Name
                    .SetValue("n/a", 1) 'Command Name
                End With
            Case Is = "ERRORACTION"
                ReDim strNewString(6)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    ' Old slots 3..8 land in new slots 1..6. The nested name in slot 4 comes from
                    ' old slot 6, and its parameters in slot 5 from old slot 7.
                    For intLoop = 3 To 8
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Workflow Call
                    Next intLoop
                    'First, parse into new format
                    If strNewString.GetValue(4) <> "" Then
                        ' Same nested conversion as DOWHILE, with slot 4 as the command name and
                        ' slot 5 as its parameters. The result replaces slot 5. An empty name
                        ' leaves slot 5 as copied.
                        strNewString.SetValue(InitNewCommandsSub(ReorderCommandData(Split(String.Concat(strNewString.GetValue(4), "}|{}|{}|{", strNewString.GetValue(5)), "}|{", -1, CompareMethod.Text))), 5)
                    End If
                    'Convert Object Names
                    strNewString.SetValue(CorrectName(strNewString.GetValue(2)), 2)
                End With
            Case Is = "FOREACH"
                ReDim strNewString(10)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 7
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Object Name to Condition
                    Next intLoop
                    'convert the loop type
                    Select Case strCommandData(6)
                        Case Is = "file" 'Line In File
                            .SetValue("Line In File", 6) 'Loop Type
                            .SetValue(strCommandData(9), 7) 'Escape Character
                            .SetValue(strCommandData(10), 8) 'Escape When Used
                        Case Is = "rs" 'Record In Recordset
                            .SetValue("Record In Recordset", 6) 'Loop Type
                            .SetValue(strCommandData(9), 9) 'Start From
                            .SetValue(strCommandData(10), 10) 'Order
                    End Select
                    'Convert Object Names
                    .SetValue(CorrectName(.GetValue(2)), 2)
                End With
            Case Is = "FORKWORKFLOW"
                ReDim strNewString(2)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 4
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Executed Workflow
                    Next intLoop
                    'Convert Object Names
                    .SetValue(CorrectName(.GetValue(1)), 1)
                End With
            Case Is = "FORNEXT"
                ReDim strNewString(9)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    ' Old slots 3..10 land in new slots 1..8. The nested name in slot 7 comes from
                    ' old slot 9, and its parameters in slot 8 from old slot 10.
                    For intLoop = 3 To 10
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    'First, parse into new format
                    If strNewString.GetValue(7) <> "" Then
                        ' Nested conversion with slot 7 as the command name and slot 8 as its
                        ' parameters. The result replaces slot 8.
                        strNewString.SetValue(InitNewCommandsSub(ReorderCommandData(Split(String.Concat(strNewString.GetValue(7), "}|{}|{}|{", strNewString.GetValue(8)), "}|{", -1, CompareMethod.Text))), 8)
                    End If
                    'Convert Object Names
                    strNewString.SetValue(CorrectName(strNewString.GetValue(5)), 5)
                End With
            Case Is = "IFTHENELSE"
                ' This case reads old slots up to index 30, so a shorter record ends in the error
                ' handler.
                ReDim strNewString(16)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 5
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Condition 1
                    Next intLoop
                    'First Object Failure
                    If strCommandData(6) = "True" Then
                        ' Old slots 6, 11, 12 and 25 are tested in that order, and the first one
                        ' equal to "True" picks the failure action. If none is "True", slot 4
                        ' stays unassigned.
                        .SetValue("WORKFLOW", 4) 'Object Failure
                    ElseIf strCommandData(11) = "True" Then
                        .SetValue("CONTINUE", 4) 'Object Failure
                    ElseIf strCommandData(12) = "True" Then
                        .SetValue("ABORT", 4) 'Object Failure
                    ElseIf strCommandData(25) = "True" Then
                        .SetValue("PLUGIN", 4) 'Object Failure
                    End If
                    ' Slot 7 comes from old slot 29 and slot 8 from old slot 26. These two slots
                    ' are the nested command name and parameters used just below.
                    .SetValue(strCommandData(7), 5) 'Object Failure Workflow
                    .SetValue(strCommandData(23), 6) 'Object Failure Daemon
                    .SetValue(strCommandData(29), 7) 'Object Failure Absolute Path
                    .SetValue(strCommandData(26), 8) 'Object Failure Parameters
                    'First, parse into new format
                    If strNewString.GetValue(7) <> "" Then
                        ' Nested conversion for the first condition. The result replaces slot 8.
                        ' This runs before CorrectName, which only touches slots 5 and 11.
                        strNewString.SetValue(InitNewCommandsSub(ReorderCommandData(Split(String.Concat(strNewString.GetValue(7), "}|{}|{}|{", strNewString.GetValue(8)), "}|{", -1, CompareMethod.Text))), 8)
                    End If
                    .SetValue(strCommandData(20), 9) 'Condition 2
                    'Next Object Failure
                    If strCommandData(13) = "True" Then
                        ' Same priority rule for the second condition, using old slots 13, 18, 19
                        ' and 27. Slot 10 stays unassigned if none of them is "True".
                        .SetValue("WORKFLOW", 10) 'Object Failure
                    ElseIf strCommandData(18) = "True" Then
                        .SetValue("CONTINUE", 10) 'Object Failure
                    ElseIf strCommandData(19) = "True" Then
                        .SetValue("ABORT", 10) 'Object Failure
                    ElseIf strCommandData(27) = "True" Then
                        .SetValue("PLUGIN", 10) 'Object Failure
                    End If
                    ' Slot 13 comes from old slot 30 and slot 14 from old slot 28. These are the
                    ' nested command name and parameters for the second condition.
                    .SetValue(strCommandData(14), 11) 'Object Failure Workflow
                    .SetValue(strCommandData(24), 12) 'Object Failure Daemon
                    .SetValue(strCommandData(30), 13) 'Object Failure Absolute Path
                    .SetValue(strCommandData(28), 14) 'Object Failure Parameters          
                    'First, parse into new format
                    If strNewString.GetValue(13) <> "" Then
                        ' Nested conversion for the second condition. The result replaces slot 14.
                        strNewString.SetValue(InitNewCommandsSub(ReorderCommandData(Split(String.Concat(strNewString.GetValue(13), "}|{}|{}|{", strNewString.GetValue(14)), "}|{", -1, CompareMethod.Text))), 14)
                    End If
                    .SetValue(strCommandData(21), 15) 'Next Object Parameter
                    .SetValue(strCommandData(22), 16) 'Condition Number
                    'Convert Object Names
                    .SetValue(CorrectName(.GetValue(5)), 5)
                    .SetValue(CorrectName(.GetValue(11)), 11)
                End With
            Case Is = "LOADCONFIG"
                ReDim strNewString(1)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Configuration Name
                End With
            Case Is = "LOGCONTROL"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 5
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "ONCONDITION"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 6
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "RESCHEDULE"
                ReDim strNewString(1)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Job Name
                End With
            Case Is = "SELECTCASE"
                ReDim strNewString(33)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Object Name to Call
                    For intLoop = 1 To 7
                        ' Each of the seven condition blocks covers four old slots starting at 4 *
                        ' intLoop and lands in four new slots starting at 4 * intLoop - 2.
                        ' Example: intLoop = 1 moves old 4..7 to new 2..5, and intLoop = 7 moves
                        ' old 28..31 to new 26..29. Old slot 32 is read after the loop, so the
                        ' record needs at least 33 fields.
                        .SetValue(strCommandData(intLoop * 4), (intLoop * 4) - 2) 'Condition True Value
                        If Right(strCommandData((intLoop * 4) + 1), 1) = "0" Then
                            ' One trailing "0" is cut off the condition expression, so "ABC0"
                            ' becomes "ABC". An empty expression is copied unchanged because Right
                            ' returns "" and never equals "0".
                            .SetValue(Left(strCommandData((intLoop * 4) + 1), strCommandData((intLoop * 4) + 1).Length - 1), (intLoop * 4) - 1) 'Condition Expression
                        Else
                            .SetValue(strCommandData((intLoop * 4) + 1), (intLoop * 4) - 1) 'Condition Expression
                        End If
                        .SetValue(strCommandData((intLoop * 4) + 2), intLoop * 4) 'Action
                        .SetValue(strCommandData((intLoop * 4) + 3), (intLoop * 4) + 1) 'Object Call
                        ' String.Contains is case-sensitive, so only an upper-case "PLUGIN" in the
                        ' expression takes the nested path. On that path, slot 4 * intLoop + 1
                        ' names the nested command and slot 4 * intLoop holds its parameters. The
                        ' converted result replaces slot 4 * intLoop. Without "PLUGIN", slot 4 *
                        ' intLoop is passed through CorrectName instead.
                        If strNewString.GetValue((intLoop * 4) - 1).Contains("PLUGIN") Then
                            If strNewString.GetValue((intLoop * 4) + 1) <> "" Then
                                'First, parse into new format
                                strNewString.SetValue(InitNewCommandsSub(ReorderCommandData(Split(String.Concat(strNewString.GetValue((intLoop * 4) + 1), "}|{}|{}|{", strNewString.GetValue(intLoop * 4)), "}|{", -1, CompareMethod.Text))), intLoop * 4)
                            End If
                        Else
                            strNewString.SetValue(CorrectName(strNewString.GetValue(intLoop * 4)), intLoop * 4)
                        End If
                    Next intLoop
                    .SetValue(strCommandData(32), 30) 'Editor Statement
                    ' Imported SELECTCASE commands always get "DISABLED" in slot 31.
                    .SetValue("DISABLED", 31) 'Workflow Status
                End With
            Case Is = "SETWORKFLOW"
                ReDim strNewString(27)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    If strCommandData(3) = "CURRENT" Then
                        .SetValue("THIS", 1) 'Workflow Name
                    Else
                        .SetValue(strCommandData(3), 1) 'Workflow Name
                    End If
                    .SetValue(strCommandData(4), 2) 'Daemon name
                    ' Old slot 5 is a string of one-character day flags and must be at least 8
                    ' characters long, or Substring raises an error that ends in the handler.
                    ' Characters 0 to 4 are Monday to Friday, 5 is Sunday, 6 fills both slot 24
                    ' and slot 26, and 7 is Saturday. Example: "10101101" gives Monday "1",
                    ' Tuesday "0", Wednesday "1", Thursday "0", Friday "1", Sunday "1", slots 24
                    ' and 26 "0", and Saturday "1". The day flags go to odd slots 3 to 15,
                    ' interleaved with the schedule fields in even slots 4 to 16.
                    .SetValue(strCommandData(5).Substring(0, 1), 3) 'Monday
                    .SetValue(strCommandData(13), 4) 'Hour
                    .SetValue(strCommandData(5).Substring(1, 1), 5) 'Tuesday
                    .SetValue(strCommandData(6), 6) 'Minute
                    .SetValue(strCommandData(5).Substring(2, 1), 7) 'Wednesday
                    .SetValue(strCommandData(7), 8) 'Day
                    .SetValue(strCommandData(5).Substring(3, 1), 9) 'Thursday
                    .SetValue(strCommandData(8), 10) 'Month
                    .SetValue(strCommandData(5).Substring(4, 1), 11) 'Friday
                    .SetValue(strCommandData(9), 12) 'Year
                    .SetValue(strCommandData(5).Substring(7, 1), 13) 'Saturday
                    .SetValue(strCommandData(14), 14) 'Day of Week
                    .SetValue(strCommandData(5).Substring(5, 1), 15) 'Sunday
                    .SetValue(strCommandData(10), 16) 'Week
                    ' Slots 17 to 22 get "0" and slot 23 gets "." as fixed values. None of them is
                    ' read from the old record.
                    .SetValue("0", 17) 'Hour Advanced By
                    .SetValue("0", 18) 'Minute Advanced By
                    .SetValue("0", 19) 'Day Advanced By
                    .SetValue("0", 20) 'Month Advanced By
                    .SetValue("0", 21) 'Year Advanced By
                    .SetValue("0", 22) 'Week Advanced By
                    .SetValue(".", 23) 'Year Advanced By
                    .SetValue(strCommandData(5).Substring(6, 1), 24) 'Quarterly
                    ' "NAMED" becomes "ZA" and "NAMEA" becomes "AZ". Any other value, including an
                    ' empty one, is copied as is.
                    Select Case strCommandData(11)
                        Case "NAMED"
                            .SetValue("ZA", 25) 'Designate Order
                        Case "NAMEA"
                            .SetValue("AZ", 25) 'Designate Order
                        Case Else
                            .SetValue(strCommandData(11), 25) 'Designate Order
                    End Select
                    .SetValue(strCommandData(5).Substring(6, 1), 26) 'Quarterly
                    .SetValue(strCommandData(12), 27) 'Auto Create Frequency
                    'Convert Object Names
                    .SetValue(CorrectName(.GetValue(2)), 2)
                End With

            ' These five commands carry a single parameter, taken from old slot 3.
            Case Is = "BEGINTRANSACTION", "COMMITTRANSACTION", "ROLLBACKTRANSACTION", "RSMOVEFIRST", "RSMOVENEXT"
                ReDim strNewString(1)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Everything Else
                End With
            Case Is = "BULKIMPORT"
                ReDim strNewString(10)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 12
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "CLOSEHANDLE"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Handle Name
                    ' The ">|<" list separators become "}|{", so "x>|<y" becomes "x}|{y".
                    .SetValue(strCommandData(5).Replace(">|<", "}|{"), 2) 'Parameters
                    .SetValue(strCommandData(4), 3) 'Editor Statement
                End With
            Case Is = "DBCOMPACT"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 6
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "EXPORTTABLE"
                ReDim strNewString(27)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 24
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    Select Case strCommandData(26)
                        Case "LOCAL"
                            ' The scope prefix is wrapped in angle brackets here. Example: LOCAL
                            ' with "Total" becomes "<LVTotal>". USER keeps the bare name. Any
                            ' other scope leaves slot 23 unassigned.
                            .SetValue("<LV" & strCommandData(25) & ">", 23) 'Source Workflow Name
                        Case "GLOBAL"
                            .SetValue("<GV" & strCommandData(25) & ">", 23) 'Source Workflow Name
                        Case "USER"
                            .SetValue(strCommandData(25), 23) 'Source Workflow Name
                    End Select
                    .SetValue(strCommandData(27), 24) 'Source Table Name
                    ' Same scope conversion for the destination, into slot 25. An unmatched scope
                    ' leaves slot 25 unassigned.
                    Select Case strCommandData(29)
                        Case "LOCAL"
                            .SetValue("<LV" & strCommandData(28) & ">", 25) 'Destination Workflow Name
                        Case "GLOBAL"
                            .SetValue("<GV" & strCommandData(28) & ">", 25) 'Destination Workflow Name
                        Case "USER"
                            .SetValue(strCommandData(28), 25) 'Destination Workflow Name
                    End Select
                    .SetValue(strCommandData(30), 26) 'Destination Table Name
                    .SetValue("SQLserver", 27) 'Destination Table Name
                End With
            Case Is = "OPENDATABASE"
                ReDim strNewString(21)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Connection Name
                    .SetValue("Imported OpenDatabase", 2) 'SQL
                    .SetValue("30", 3) 'Timeout (SQL Server)
                    .SetValue("300", 4) 'Timeout (SQL Server)
                    .SetValue(strCommandData(8), 5) 'Database Type
                    ' The database type from old slot 8 decides which connection fields are
                    ' filled. ODBC fills slots 6 to 9, ORACLE fills 16 to 18, and ACCESS fills 19.
                    ' Any other type leaves all of these unassigned.
                    Select Case strCommandData(8)
                        Case Is = "ODBC"
                            .SetValue(strCommandData(4), 6) 'ODBC DSN
                            .SetValue(strCommandData(5), 7) 'ODBC USERNAME
                            .SetValue(strCommandData(6), 8) 'ODBC PASSWORD
                            .SetValue(strCommandData(7), 9) 'Database Name (SQL Server)
                        Case Is = "ORACLE"
                            .SetValue(strCommandData(5), 16) 'USERNAME (Oracle)
                            .SetValue(strCommandData(6), 17) 'PASSWORD (Oracle)
                            .SetValue(strCommandData(7), 18) 'Database Name (Oracle)
                        Case Is = "ACCESS"
                            ' Overwrites the "ACCESS" already copied into slot 5.
                            .SetValue("MS-ACCESS", 5) 'Database Type
                            .SetValue(strCommandData(9), 19) 'Database Name (Access)
                    End Select
                End With
            Case Is = "QUERYDATABASE"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 6
                        .SetValue(strCommandData(intLoop), intLoop - 2)
                    Next intLoop
                    ' Same separator change, ">|<" to "}|{", for the variable list in slot 2.
                    .SetValue(.GetValue(2).Replace(">|<", "}|{"), 2) 'Variables
                End With
            Case Is = "RSFUNCTION"
                ReDim strNewString(6)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 8
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "RSMOVETO"
                ReDim strNewString(2)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Everything Else
                    .SetValue(strCommandData(4), 2) 'Everything Else
                End With
            Case Is = "RSOUTPUT2DATABASE"
                ReDim strNewString(8)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Recordset
                    .SetValue(strCommandData(4), 2) 'Connection
                    .SetValue(strCommandData(6), 3) 'Table Name
                    ' Only "UPDATE" maps to APPEND. Every other value, including an empty one,
                    ' maps to CREATE.
                    If strCommandData(5) = "UPDATE" Then
                        .SetValue("APPEND", 4) 'Output Type
                    Else
                        .SetValue("CREATE", 4) 'Output Type
                    End If
                    .SetValue(strCommandData(9), 5) 'Workflow Name
                    .SetValue(strCommandData(10), 6) 'Daemon Name
                    .SetValue(strCommandData(11), 7) 'Schedule
                    .SetValue(strCommandData(8), 8) 'Editor Statement
                End With
            Case Is = "RSOUTPUT2FILE" 'Updated for UNiFAST 2
                ' This case reads old slots up to index 31.
                ReDim strNewString(37)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Recordset Name
                    .SetValue(strCommandData(14), 2) 'File Name
                    .SetValue(strCommandData(30), 3) 'Output Path
                    .SetValue(strCommandData(11), 4) 'Overwrite Option
                    .SetValue(strCommandData(12), 5) 'Advanced Naming Option
                    ' Same separator change, ">|<" to "}|{", for the parameter list.
                    .SetValue(strCommandData(31).Replace(">|<", "}|{"), 6) 'Parameters
                    ' The output format decides which of slots 10 to 37 are filled. TEXTFILE fills
                    ' 10 to 13, 18 and 27. SPREADSHEET writes fixed defaults into 28 to 37.
                    ' ADVANCED copies those settings from old slots 15 to 26. Any other format
                    ' leaves slots 10 to 37 unassigned.
                    Select Case strCommandData(13)
                        Case "TEXTFILE"
                            .SetValue("1", 10) 'Text File Option
                            .SetValue("0", 18) 'Advanced Output Option
                            .SetValue("0", 27) 'Export Option
                            .SetValue(strCommandData(9), 11) 'Column Delimiter
                            .SetValue(strCommandData(10), 12) 'Text Qualifier
                            .SetValue(strCommandData(29), 13) 'Header Record
                        Case "SPREADSHEET"
                            .SetValue("0", 10) 'Text File Option
                            .SetValue("0", 18) 'Advanced Output Option
                            .SetValue("1", 27) 'Export Option
                            .SetValue(strCommandData(4), 28) 'Worksheet Name
                            .SetValue("Sheet1", 29) 'Next Worksheet Name
                            .SetValue("1", 30) 'Workbook Option
                            .SetValue("1", 31) 'Output Type
                            .SetValue("0", 32) 'Header Record
                            .SetValue("A", 33) 'Start at column
                            .SetValue("1", 34) 'Start at row
                            .SetValue("A1", 35) 'Start at cell
                            .SetValue("B2", 36) 'End at cell
                            .SetValue("0", 37) 'Copy to Excel 2000
                        Case "ADVANCED"
                            .SetValue("0", 10) 'Text File Option
                            .SetValue("0", 18) 'Advanced Output Option
                            .SetValue("1", 27) 'Export Option
                            .SetValue(strCommandData(15), 28) 'Worksheet Name
                            .SetValue(strCommandData(17), 29) 'Next Worksheet Name
                            .SetValue(strCommandData(16), 30) 'Workbook Option
                            .SetValue(strCommandData(25), 31) 'Output Type
                            .SetValue(strCommandData(26), 32) 'Header Record
                            .SetValue(strCommandData(18), 33) 'Start at column
                            .SetValue(strCommandData(19), 34) 'Start at row
                            .SetValue(strCommandData(20), 35) 'Start at cell
                            .SetValue(strCommandData(21), 36) 'End at cell
                            .SetValue(strCommandData(22), 37) 'Copy to Excel 2000
                    End Select
                End With
            Case Is = "RSOUTPUT2LOG"
                ReDim strNewString(5)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Recordset
                    .SetValue(strCommandData(8), 2) 'Editor Statement
                    .SetValue(strCommandData(4), 3) 'Output Format
                    .SetValue(strCommandData(5), 4) 'Row Delimiter
                    .SetValue(strCommandData(6), 5) 'Column Delimiter
                End With
            Case Is = "RUNSTOREDPROCEDURE"
                ReDim strNewString(5)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Connection
                    .SetValue(strCommandData(4), 2) 'Stored Procedure Name
                    ' An empty variable list leaves slot 3 unassigned.
                    If strCommandData(5) <> "" Then
                        Dim strEachVariable() As String = Split(strCommandData(5), "}|{", -1, CompareMethod.Text)
                        For Each strVariable As String In strEachVariable
                            ' Blank entries, such as the one after a trailing "}|{", are skipped.
                            ' Every other entry must split on ">|<" into at least four parts, or
                            ' the index lookup fails and the handler runs. Those four parts are
                            ' joined with "]:[" and appended to slot 3 together with
                            ' "]:[Output]:[}|{". Example: "p1>|<int>|<5>|<In" appends
                            ' "p1]:[int]:[5]:[In]:[Output]:[}|{". The first append starts from an
                            ' unassigned slot, which String.Concat treats as an empty string.
                            If strVariable <> "" Then 'Not a blank line
                                'Name|Data Type|Value|Direction
                                strNewString.SetValue(String.Concat(strNewString(3), Split(strVariable, ">|<", -1, CompareMethod.Text)(0), "]:[", Split(strVariable, ">|<", -1, CompareMethod.Text)(1), "]:[", Split(strVariable, ">|<", -1, CompareMethod.Text)(2), "]:[", Split(strVariable, ">|<", -1, CompareMethod.Text)(3), "]:[Output]:[}|{"), 3) 'Output Variables
                            End If
                        Next strVariable
                    End If
                End With
            Case Is = "XMLEXPORT"
                ReDim strNewString(6)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 8
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With

            ' The command is renamed to "ADinfo", and slot 3 is always "0" on import.
            Case Is = "ACTIVEDIRECTORYINFO"
                ReDim strNewString(6)
                With strNewString
                    .SetValue("ADinfo", 0) 'Command Name 
                    .SetValue(strCommandData(3), 1) 'Variables
                    .SetValue(strCommandData(5), 2) 'User/GroupName
                    .SetValue("0", 3) 'Execute on DC
                    .SetValue(strCommandData(7), 4) 'Schedule
                    .SetValue(strCommandData(4), 5) 'DC Name
                    .SetValue(strCommandData(6), 6) 'Custom Filter
                End With
            Case Is = "CLEAREVENTLOG"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 5
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "KILLPROCESS"
                ReDim strNewString(1)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Process Name
                End With
            Case Is = "READEVENTLOG"
                ReDim strNewString(12)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 13
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    If strCommandData(14) <> "" Then
                        ' Rebuilds slot 12 from single characters of old slot 14, taken in the
                        ' order 4, 1, 2, 7, 8, 9, 11, 12, 10. Characters 0, 3, 5 and 6 are
                        ' dropped. A non-empty value must be at least 13 characters long. Example:
                        ' "ABCDEFGHIJKLM" becomes "EBCHIJLMK". An empty value leaves slot 12
                        ' unassigned.
                        .SetValue(String.Concat(strCommandData(14).Substring(4, 1), strCommandData(14).Substring(1, 1), strCommandData(14).Substring(2, 1), _
                                 strCommandData(14).Substring(7, 1), strCommandData(14).Substring(8, 1), strCommandData(14).Substring(9, 1), _
                                 strCommandData(14).Substring(11, 1), strCommandData(14).Substring(12, 1), strCommandData(14).Substring(10, 1)), 12) 'name parameters
                    End If
                End With
            Case Is = "REBOOT"
                ReDim strNewString(1)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    ' Upper-case action codes become display names. An unknown code leaves slot 1
                    ' unassigned.
                    Select Case strCommandData(3)
                        Case Is = "LOGOFF"
                            .SetValue("Logoff", 1)
                        Case Is = "SHUTDOWN"
                            .SetValue("Shutdown", 1)
                        Case Is = "REBOOT"
                            .SetValue("Reboot", 1)
                        Case Is = "FORCELOGOFF"
                            .SetValue("Forced Logoff", 1)
                        Case Is = "FORCESHUTDOWN"
                            .SetValue("Forced Shutdown", 1)
                        Case Is = "FORCEREBOOT"
                            .SetValue("Forced Reboot", 1)
                    End Select
                End With
            Case Is = "SERVICESCONTROL"
                ReDim strNewString(6)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 7
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    Select Case strCommandData(9)
                        Case Is = "USER"
                            .SetValue(strCommandData(8), 6)
                        Case Is = "LOCAL"
                            ' The variable scope becomes a prefix on the name. LOCAL adds "LV",
                            ' GLOBAL adds "GV", and USER keeps the bare name. Any other scope
                            ' leaves slot 6 unassigned.
                            .SetValue("LV" & strCommandData(8), 6)
                        Case Is = "GLOBAL"
                            .SetValue("GV" & strCommandData(8), 6)
                    End Select
                End With
            Case Is = "REGEDIT"
                ReDim strNewString(11)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    ' Hive names become numeric codes: HKLM "1", USER "2", CONFIG "3", ROOT "4",
                    ' USERS "5". Any other value leaves slot 1 unassigned.
                    Select Case strCommandData(4)
                        Case Is = "CONFIG"
                            .SetValue("3", 1) 'Key
                        Case Is = "ROOT"
                            .SetValue("4", 1) 'Key
                        Case Is = "USER"
                            .SetValue("2", 1) 'Key
                        Case Is = "USERS"
                            .SetValue("5", 1) 'Key
                        Case Is = "HKLM"
                            .SetValue("1", 1) 'Key
                    End Select
                    ' Joins the key path and the value path with one backslash, so "Software" and
                    ' "App" become "Software\App".
                    .SetValue(String.Concat(strCommandData(5), "\", strCommandData(6)), 2) 'Sub key
                    .SetValue(strCommandData(3), 3) 'Operation Name
                    .SetValue(strCommandData(7), 4) 'Value Name
                    Select Case strCommandData(9)
                        Case Is = "LOCAL"
                            ' Same scope prefix rule as above, applied to slot 5.
                            .SetValue("LV" & strCommandData(8), 5) 'Variable Name
                        Case Is = "USER"
                            .SetValue(strCommandData(8), 5) 'Variable Name
                        Case Is = "GLOBAL"
                            .SetValue("GV" & strCommandData(8), 5) 'Variable Name
                    End Select
                    .SetValue(strCommandData(10), 6) 'Value Data
                    ' The registry type codes REG_SZ, REG_MULTI_SZ, REG_BINARY and REG_DWORD
                    ' become readable names. Any other type leaves slot 7 unassigned.
                    Select Case strCommandData(12)
                        Case Is = "REG_SZ"
                            .SetValue("String", 7)
                        Case Is = "REG_MULTI_SZ"
                            .SetValue("MultiString", 7)
                        Case Is = "REG_BINARY"
                            .SetValue("Binary", 7)
                        Case Is = "REG_DWORD"
                            .SetValue("DWord", 7)
                    End Select
                    .SetValue(strCommandData(11), 8) 'Boot Enabled
                    .SetValue(strCommandData(13), 9) 'Schedule
                    .SetValue("0", 11) 'FLAG to tell new code to parse the scheduling differently
                End With

            Case Is = "ADCREATEGROUP"
                ReDim strNewString(6)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 8
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "ADCREATEUSER"
                ' This case reads old slots up to index 20. Old slot 7 fills both slot 5 and slot
                ' 13.
                ReDim strNewString(18)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Distinguished Name
                    .SetValue(strCommandData(5), 2) 'Username(sAMAccountName)
                    .SetValue(strCommandData(4), 3) 'Principal Name(UserPrincipalName)
                    .SetValue(strCommandData(6), 4) 'SUID(EmployeeID)
                    .SetValue(strCommandData(7), 5) 'Organizational Unit(Set via DN)
                    .SetValue(strCommandData(16), 6) 'Custom Filter
                    .SetValue(strCommandData(9), 7) 'Password
                    .SetValue(strCommandData(10), 8) 'First Name
                    .SetValue(strCommandData(11), 9) 'Last Name
                    .SetValue(strCommandData(12), 10) 'Description
                    .SetValue(strCommandData(13), 11) 'Group Membership
                    .SetValue(strCommandData(17), 12) 'Use Parent/Existing OU
                    .SetValue(strCommandData(7), 13) 'Parent Organizational Unit (COPY to 5)
                    ' The "]:[" separators in the attribute list become "}|{", so "a]:[b" becomes
                    ' "a}|{b".
                    .SetValue(Replace(strCommandData(14), "]:[", "}|{"), 14) 'Additional Attributes
                    .SetValue(strCommandData(18), 16) 'Generated Password
                    .SetValue(strCommandData(19), 17) 'User Created Variable Name
                    .SetValue(strCommandData(20), 18) 'Expire Password
                End With
            Case Is = "ADMODIFYUSER"
                ' Same mapping as ADCREATEUSER, except that this case also copies the group list
                ' from old slot 15 into slot 15.
                ReDim strNewString(18)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Distinguished Name
                    .SetValue(strCommandData(5), 2) 'Username(sAMAccountName)
                    .SetValue(strCommandData(4), 3) 'Principal Name(UserPrincipalName)
                    .SetValue(strCommandData(6), 4) 'SUID(EmployeeID)
                    .SetValue(strCommandData(7), 5) 'Organizational Unit(Set via DN)
                    .SetValue(strCommandData(16), 6) 'Custom Filter
                    .SetValue(strCommandData(9), 7) 'Password
                    .SetValue(strCommandData(10), 8) 'First Name
                    .SetValue(strCommandData(11), 9) 'Last Name
                    .SetValue(strCommandData(12), 10) 'Description
                    .SetValue(strCommandData(13), 11) 'Group Membership
                    .SetValue(strCommandData(17), 12) 'Use Parent/Existing OU
                    .SetValue(strCommandData(7), 13) 'Parent Organizational Unit (COPY to 5)
                    .SetValue(strCommandData(14).Replace("]:[", "}|{"), 14) 'Additional Attributes
                    .SetValue(strCommandData(15).Replace("]:[", "}|{"), 15) 'Groups
                    .SetValue(strCommandData(18), 16) 'Generated Password
                    .SetValue(strCommandData(19), 17) 'User Created Variable Name
                    .SetValue(strCommandData(20), 18) 'Expire Password
                End With
            Case Is = "ADDELETEGROUP"
                ReDim strNewString(6)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Distinguished Name
                    .SetValue(strCommandData(6), 2) 'Unknown
                    .SetValue(strCommandData(4), 3) 'Username(sAMAccountName)
                    .SetValue(strCommandData(5), 4) 'Principal Name(UserPrincipalName)
                End With
            Case Is = "ADDELETEUSER"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Distinguished Name
                    .SetValue(strCommandData(5), 2) 'UserPrincipalName
                    .SetValue(strCommandData(4), 4) 'SamAccountName
                End With

            Case Is = "APPENDFILE" 'Changed for UNiFAST 2
                ReDim strNewString(6)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 7
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else 
                    Next intLoop
                    ' Every "|" in the parameter list becomes "}|{", so "a|b" becomes "a}|{b".
                    .SetValue((.GetValue(1)).Replace("|", "}|{"), 1) 'Parameters
                    .SetValue("1", 6) 'Replace File Status
                End With
            Case Is = "COMPRESSFILE"
                ReDim strNewString(7)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    ' Only the exact string "True" selects ZIP. Anything else, including an empty
                    ' value, selects CAB.
                    If strCommandData(6) = "True" Then
                        .SetValue("ZIP", 1) 'Zip Format
                    Else
                        .SetValue("CAB", 1) 'Zip Format
                    End If
                    .SetValue(strCommandData(3), 2) 'Directory
                    .SetValue(strCommandData(8), 3) 'File Name(s)
                    .SetValue(strCommandData(5), 4) 'Output Path
                    .SetValue(strCommandData(12), 5) 'Output file name
                    .SetValue(strCommandData(9), 6) 'Create Directory
                    .SetValue(strCommandData(9), 7) 'Delete original items after compression
                End With
            Case Is = "COPYFILE"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 6
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else 
                    Next intLoop
                End With
            Case Is = "CREATEDIRECTORY"
                ReDim strNewString(1)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Folder Name
                End With
            Case Is = "DECOMPRESSFILE"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Compressed File Name(s)
                    .SetValue(strCommandData(5), 2) 'Ouput Path
                    .SetValue(strCommandData(6), 3) 'Create Direcories
                    .SetValue(strCommandData(7), 4) 'Overwrite Existing
                End With
            Case Is = "DELETEFILE"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 5
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "EXPORTXLS2CSV"
                ReDim strNewString(9)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 11
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "FILEDISTRIBUTOR"
                ReDim strNewString(20)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    ' Each of the ten entries becomes flagA & ">|<" & old slot (intLoop + 4) &
                    ' ">|<" & flagB. flagA is character intLoop of old slot 21 and flagB is
                    ' character intLoop of old slot 24. An empty flag string supplies "0" for
                    ' every entry. A non-empty one needs at least 10 characters. Example: old slot
                    ' 21 "1000000000", old slot 4 "abc" and an empty old slot 24 give
                    ' "1>|<abc>|<0" in slot 1.
                    For intLoop = 0 To 9
                        If strCommandData(21) <> "" Then
                            .SetValue(strCommandData(21).Substring(intLoop, 1), intLoop + 1) ' Command Line
                        Else
                            .SetValue("0", intLoop + 1) ' Command Line
                        End If
                        .SetValue(String.Concat(.GetValue(intLoop + 1), ">|<", strCommandData(intLoop + 4), ">|<"), intLoop + 1) ' Command Line
                        If strCommandData(24) <> "" Then
                            .SetValue(String.Concat(.GetValue(intLoop + 1), strCommandData(24).Substring(intLoop, 1)), intLoop + 1) ' Command Line
                        Else
                            .SetValue(String.Concat(.GetValue(intLoop + 1), "0"), intLoop + 1) ' Command Line
                        End If
                    Next intLoop
                    .SetValue(strCommandData(14), 12) ' Source String Name
                    Select Case strCommandData(16)
                        Case Is = "LOCAL"
                            ' Same scope prefix rule, applied to the destination name in slot 13.
                            .SetValue("LV" & strCommandData(15), 13) ' Destination Name
                        Case Is = "GLOBAL"
                            .SetValue("GV" & strCommandData(15), 13) ' Destination Name
                        Case Is = "USER"
                            .SetValue(strCommandData(15), 13) ' Destination Name
                    End Select
                    .SetValue(strCommandData(17), 14) ' Operator
                    .SetValue(strCommandData(18), 15) ' Compare String Value
                    .SetValue(strCommandData(19), 16) ' Task Name
                    .SetValue(strCommandData(20), 17) ' Scheduling Method
                    .SetValue(strCommandData(22), 18) ' Remove Source File
                    .SetValue(strCommandData(23), 19) ' Remove conditions
                    .SetValue("1000", 20) ' Item
                End With
            Case Is = "FILTERLOG"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 6
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "MOVEFILE"
                ReDim strNewString(5)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 7
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "PRINTFILE"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(5), 1) 'Folder Name
                    .SetValue(strCommandData(4), 2) 'File Name(s)
                    .SetValue("30", 3) 'Timeout
                End With
            Case Is = "PRINTPDF"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 5
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "PS2PDF"
                ReDim strNewString(7)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 9
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "PURGEFILE"
                ReDim strNewString(9)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 11
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "REMOVEDIRECTORY"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 5
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "REPLACETEXT"
                ReDim strNewString(13)  'New command with 14 Parameters
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 7
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    .SetValue(strCommandData(12), 6) 'Don't display value in Log
                    .SetValue(strCommandData(9), 7) 'Append AM/PM value
                    .SetValue(strCommandData(10), 8) 'Date Structure
                    .SetValue(strCommandData(11), 9) 'Time Structure
                End With
            Case Is = "SETFILEATTRIBUTE"
                ReDim strNewString(13)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 15  'Get all Substitue Variables
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With


            Case Is = "SYNCDIRECTORIES"
                ReDim strNewString(10)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'File Name(s)
                    .SetValue(strCommandData(4), 2) 'Output Path
                    .SetValue(strCommandData(11), 3) 'Output file name
                    .SetValue(strCommandData(5), 4) 'Delete Destination
                    .SetValue(strCommandData(6), 5) 'Recurse Subdirectories
                    .SetValue(strCommandData(7), 6) 'Active Days of the Week
                    .SetValue(strCommandData(8), 7) 'Active Days of the Month
                    .SetValue(strCommandData(12), 8) 'Delete Source
                    .SetValue(strCommandData(10), 9) 'File Filter Attribute
                    .SetValue(strCommandData(9), 10) 'Comma Delimited file name or filter
                End With

            Case Is = "WRITE2FILE"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 5
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            ' Copies old slots 3 and 6 and sets the mode slots to the fixed values "LINES" and
            ' "START".
            Case Is = "LIMITFILESIZE"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0)
                    .SetValue(strCommandData(3), 1)
                    .SetValue(strCommandData(6), 2)
                    .SetValue("LINES", 3)
                    .SetValue("START", 4)
                End With
            Case Is = "INDESIGNAUTOMATION"
                ReDim strNewString(10)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 12
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "JOBTICKET"
                ReDim strNewString(36)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Description

                    ' Old slot 4 holds groups separated by ")|(", and each group holds parts
                    ' separated by ")-(". When it is not empty, it needs at least five groups,
                    ' each with a scope in part 1 and a name in part 2 for the scope cases below.
                    ' Part 0 of each group goes to slot intLoop + 2. Part 2 goes to slot intLoop +
                    ' 3, with "LV" added for LOCAL, "GV" for GLOBAL and nothing for USER.
                    If (Not strCommandData(4) = "") Then
                        For intLoop = 0 To 4
                            .SetValue(Split(Split(strCommandData(4), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(0), intLoop + 2) 'Variable
                            Select Case Split(Split(strCommandData(4), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(1)
                                Case Is = "LOCAL"
                                    .SetValue("LV" & Split(Split(strCommandData(4), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(2), intLoop + 3)
                                Case Is = "GLOBAL"
                                    .SetValue("GV" & Split(Split(strCommandData(4), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(2), intLoop + 3)
                                Case Is = "USER"
                                    .SetValue(Split(Split(strCommandData(4), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(2), intLoop + 3)
                            End Select
                        Next intLoop
                    End If  'Start Date Variables
                    ' Same ")|(" and ")-(" layout as old slot 4. Parts 0 and 1 of each of the
                    ' first five groups go to slots intLoop + 12 and intLoop + 13. A non-empty
                    ' value needs five groups with two parts each.
                    If (Not strCommandData(5) = "") Then
                        For intLoop = 0 To 4
                            .SetValue(Split(Split(strCommandData(5), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(0), intLoop + 12)
                            .SetValue(Split(Split(strCommandData(5), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(1), intLoop + 13)
                        Next intLoop
                    End If  'Run by Date Variables
                    ' Same layout again. Parts 0 and 1 of the first five groups go to slots
                    ' intLoop + 22 and intLoop + 23.
                    If (Not strCommandData(6) = "") Then
                        For intLoop = 0 To 4
                            .SetValue(Split(Split(strCommandData(6), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(0), intLoop + 22)
                            .SetValue(Split(Split(strCommandData(6), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(1), intLoop + 23)
                        Next intLoop
                    End If  'Delay Run by Variables
                    ' Same layout. Only part 0 of each of the first five groups is used, filling
                    ' slots 32 to 36.
                    If (Not strCommandData(7) = "") Then
                        For intLoop = 0 To 4
                            .SetValue(Split(Split(strCommandData(7), ")|(", -1, CompareMethod.Text)(intLoop), ")-(", -1, CompareMethod.Text)(0), intLoop + 32)
                        Next intLoop
                    End If  'Delay Run by Variables
                End With
            Case Is = "LOGMESSAGE"
                ReDim strNewString(7)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 8
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                End With
            Case Is = "RUNPROGRAM"
                ReDim strNewString(11)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 9
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    .SetValue("0", 8)
                    .SetValue("0", 10)
                End With
            Case Is = "RUNVBSCRIPT"
                ReDim strNewString(3)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 4
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    .SetValue("60", 3)
                End With
            Case Is = "SETVARIABLE"
                ReDim strNewString(31)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(10), 1) 'Comparison Method
                    ' These scope tests match "Local" and "Global" in mixed case but "USER" in
                    ' upper case. Any other value leaves slot 2 unassigned.
                    Select Case strCommandData(3)
                        Case Is = "Local"
                            .SetValue("LV" & strCommandData(4), 2) 'Variable
                        Case Is = "Global"
                            .SetValue("GV" & strCommandData(4), 2) 'Variable
                        Case Is = "USER"
                            .SetValue(strCommandData(4), 2) 'Variable
                    End Select
                    .SetValue(strCommandData(5), 3) 'Date Format(Needs adjusted later)
                    .SetValue(strCommandData(6), 4) 'Time Format
                    .SetValue(strCommandData(7), 5) 'Date Parameter
                    .SetValue(strCommandData(8), 6) 'Date Expression
                    .SetValue(strCommandData(9), 7) 'Time Parameter
                    ' Same scope matching for the assigned variable in slot 8. An unmatched scope
                    ' leaves slot 8 unassigned.
                    Select Case strCommandData(11)
                        Case Is = "Local"
                            .SetValue("LV" & strCommandData(12), 8) 'Assign Variable
                        Case Is = "Global"
                            .SetValue("GV" & strCommandData(12), 8) 'Assign Variable
                        Case Is = "USER"
                            .SetValue(strCommandData(12), 8) 'Assign Variable
                    End Select
                    .SetValue(strCommandData(13), 9) 'Number Calculation Method
                    .SetValue(strCommandData(14), 10) 'First Element
                    .SetValue(strCommandData(15), 11) 'Second Element
                    .SetValue(strCommandData(16), 12) 'Math Operator Parameter
                    .SetValue(strCommandData(17), 13) 'Math Operator Expression
                    ' Same scope matching for slot 14.
                    Select Case strCommandData(18)
                        Case Is = "Local"
                            .SetValue("LV" & strCommandData(19), 14) 'Variable
                        Case Is = "Global"
                            .SetValue("GV" & strCommandData(19), 14) 'Variable
                        Case Is = "USER"
                            .SetValue(strCommandData(19), 14) 'Variable
                    End Select
                    .SetValue(strCommandData(20), 15) 'String Operation Method
                    .SetValue(strCommandData(21), 16) 'First Variable 
                    .SetValue(strCommandData(22), 17) 'Left String Operator Parameter
                    .SetValue(strCommandData(23), 18) 'Left String Operator Expression 
                    .SetValue(strCommandData(24), 19) 'Mid String Operator Parameter
                    ' Same scope matching for slot 20.
                    Select Case strCommandData(25)
                        Case Is = "Local"
                            .SetValue("LV" & strCommandData(26), 20) 'Variable
                        Case Is = "Global"
                            .SetValue("GV" & strCommandData(26), 20) 'Variable
                        Case Is = "USER"
                            .SetValue(strCommandData(26), 20) 'Variable
                    End Select
                    .SetValue(strCommandData(27), 21) 'Replace String Parameter
                    .SetValue(strCommandData(28), 22) 'Replace String Expression 
                    .SetValue(strCommandData(29), 23) 'Trim String Parameter 
                    .SetValue(strCommandData(30), 24) 'Linefeed Operator
                    .SetValue(strCommandData(31), 25) 'Trim Whitespace Operator 
                End With

            Case Is = "SHELL"
                ReDim strNewString(10)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 8
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    .SetValue("0", 7)
                    .SetValue("0", 8)
                    .SetValue("0", 9)
                End With
            Case Is = "SLEEP"
                ReDim strNewString(2)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 4
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Change of Action
                    Next intLoop
                End With

            Case Is = "DISCONNECTNETWORKDRIVE"
                ReDim strNewString(1)
                With strNewString
                    .SetValue("UnmapNetworkDrive", 0) 'Command Name
                    ' This case takes its value from old slot 1, while the other cases read
                    ' parameters from slot 3 onward.
                    .SetValue(strCommandData(1), 1) 'Command Name
                End With

            Case Is = "MAPNETWORKDRIVE"
                ReDim strNewString(4)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(5), 1) 'Drive Letter
                    ' Joins server and share with one backslash. Example: "srv" and "share"
                    ' become "srv\share".
                    .SetValue(String.Concat(strCommandData(3), "\", strCommandData(4)), 2) 'Path
                    .SetValue(strCommandData(6), 3) 'User
                    .SetValue(strCommandData(7), 4) 'Password
                End With
            Case Is = "OPENURL"
                ReDim strNewString(1)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'URL
                End With
            Case Is = "FTPDELETE"
                ReDim strNewString(15)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Host
                    .SetValue(strCommandData(6), 2) 'Port
                    .SetValue(strCommandData(4), 3) 'Username
                    .SetValue(strCommandData(5), 4) 'Password
                    .SetValue(strCommandData(9), 5) 'File Name(s)
                    .SetValue("0", 6) 'Connection Name
                    .SetValue(strCommandData(18), 7) 'Remote Path
                    .SetValue(strCommandData(7), 8) 'Delay Attempts
                    .SetValue(strCommandData(8), 9) 'File Age (Improved in U2.5)
                    .SetValue("0", 10) 'Delete Subdirectories
                    ' Proxy codes "0" to "7" become names. Codes "4" and "5" both map to "USER".
                    ' Any other code leaves slot 11 unassigned.
                    Select Case strCommandData(13)
                        Case Is = "0"
                            .SetValue("None", 11) 'Proxy Type
                        Case Is = "1"
                            .SetValue("Socks V4", 11) 'Proxy Type
                        Case Is = "2"
                            .SetValue("Socks V5", 11) 'Proxy Type
                        Case Is = "3"
                            .SetValue("SITE Hostname", 11) 'Proxy Type
                        Case Is = "4"
                            .SetValue("USER", 11) 'Proxy Type
                        Case Is = "5"
                            .SetValue("USER", 11) 'Proxy Type
                        Case Is = "6"
                            .SetValue("OPEN", 11) 'Proxy Type
                        Case Is = "7"
                            .SetValue("Pipe", 11) 'Proxy Type
                    End Select
                    .SetValue(strCommandData(14), 12) 'Proxy Server Name or IP Address
                    .SetValue(strCommandData(15), 13) 'Proxy Login Type
                    .SetValue(strCommandData(16), 14) 'Proxy Login
                    .SetValue(strCommandData(17), 15) 'Proxy Password
                End With
            Case Is = "FTPDOWNLOAD"
                ' This case reads old slots up to index 32.
                ReDim strNewString(35)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Host
                    .SetValue(strCommandData(4), 2) 'Port
                    .SetValue(strCommandData(5), 3) 'Username
                    .SetValue(strCommandData(6), 4) 'Password
                    .SetValue(strCommandData(10), 5) 'File Name(s)
                    .SetValue(strCommandData(25), 6) 'Remote Path
                    .SetValue(strCommandData(26), 7) 'Local path
                    .SetValue(strCommandData(13), 8) 'Delay Attempts
                    .SetValue(strCommandData(11), 9) 'File Age (Improved in U2.5)
                    ' Only "1" selects OVERWRITE. Any other value, including an empty one, gives
                    ' SKIP.
                    If strCommandData(14) = "1" Then
                        .SetValue("OVERWRITE", 10) 'File Exist Options
                    Else
                        .SetValue("SKIP", 10) 'File Exist Options
                    End If
                    .SetValue("8192", 11) 'Receive Buffer Size
                    .SetValue(strCommandData(8), 12) 'Active/Passive Mode
                    .SetValue(strCommandData(27), 13) 'Timestamp
                    ' Only "0" selects ASCII. Every other value gives IMAGE.
                    If strCommandData(7) = "0" Then
                        .SetValue("ASCII", 14) 'Transfer Type
                    Else
                        .SetValue("IMAGE", 14) 'Transfer Type
                    End If
                    .SetValue(strCommandData(9), 15) 'Delay Seconds
                    .SetValue(strCommandData(12), 17) 'Connection Name
                    .SetValue(strCommandData(29), 18) 'Delete Remote File
                    .SetValue("0", 19) 'Use Secure FTP
                    .SetValue("None", 20) 'Secure FTP Command Channel
                    .SetValue("0", 21) 'Secure FTP Type
                    .SetValue("0", 22) 'Disable SSL session reuse
                    .SetValue("0", 23) 'Use FTP Proxy
                    ' Same proxy code table as FTPDELETE, written to slot 24.
                    Select Case strCommandData(15)
                        Case Is = "0"
                            .SetValue("None", 24) 'Proxy Type
                        Case Is = "1"
                            .SetValue("Socks V4", 24) 'Proxy Type
                        Case Is = "2"
                            .SetValue("Socks V5", 24) 'Proxy Type
                        Case Is = "3"
                            .SetValue("SITE Hostname", 24) 'Proxy Type
                        Case Is = "4"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "5"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "6"
                            .SetValue("OPEN", 24) 'Proxy Type
                        Case Is = "7"
                            .SetValue("Pipe", 24) 'Proxy Type
                    End Select
                    .SetValue(strCommandData(16), 25) 'Proxy Server Name or IP Address
                    .SetValue(strCommandData(17), 26) 'Proxy Login Type
                    .SetValue(strCommandData(18), 27) 'Proxy Login
                    .SetValue(strCommandData(19), 28) 'Proxy Password
                    .SetValue("0", 29) 'Secure FTP Certificate Needed
                    .SetValue(strCommandData(31), 31) 'Local Specified file
                    .SetValue(strCommandData(32), 32) 'Remote Specified file
                    .SetValue("0", 35) 'Delete Subdirectories
                End With
            Case Is = "FTPLIST"
                ReDim strNewString(16)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue("FTPLIST", 1) 'Expression
                    .SetValue(strCommandData(3), 2) 'Host
                    .SetValue(strCommandData(6), 3) 'Port
                    .SetValue(strCommandData(4), 4) 'Username
                    .SetValue(strCommandData(5), 5) 'Password
                    .SetValue(strCommandData(9), 6) 'Remote Path
                    .SetValue("0", 7) 'Delay Attempts
                    .SetValue(".", 8) 'Connection Name
                    .SetValue(strCommandData(7), 9) 'Delay Seconds
                    .SetValue(strCommandData(8), 10) 'Transfer Type
                    .SetValue("0", 11) 'Transfer Type
                    ' Same proxy code table, read from old slot 17 and written to slot 12.
                    Select Case strCommandData(17)
                        Case Is = "0"
                            .SetValue("None", 12) 'Proxy Type
                        Case Is = "1"
                            .SetValue("Socks V4", 12) 'Proxy Type
                        Case Is = "2"
                            .SetValue("Socks V5", 12) 'Proxy Type
                        Case Is = "3"
                            .SetValue("SITE Hostname", 12) 'Proxy Type
                        Case Is = "4"
                            .SetValue("USER", 12) 'Proxy Type
                        Case Is = "5"
                            .SetValue("USER", 12) 'Proxy Type
                        Case Is = "6"
                            .SetValue("OPEN", 12) 'Proxy Type
                        Case Is = "7"
                            .SetValue("Pipe", 12) 'Proxy Type
                    End Select
                    .SetValue(strCommandData(18), 13) 'Proxy Server Name or IP Address
                    .SetValue(strCommandData(19), 14) 'Proxy Login Type
                    .SetValue(strCommandData(20), 15) 'Proxy Login
                    .SetValue(strCommandData(21), 16) 'Proxy Password
                End With
            Case Is = "FTPUPLOAD"
                ReDim strNewString(35)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Host
                    .SetValue(strCommandData(4), 2) 'Port
                    .SetValue(strCommandData(5), 3) 'Username
                    .SetValue(strCommandData(6), 4) 'Password
                    .SetValue(strCommandData(11), 5) 'File Name(s)
                    .SetValue(strCommandData(10), 6) 'Local Path
                    .SetValue(strCommandData(18), 7) 'Remote Path
                    .SetValue(strCommandData(19), 8) 'Delay Attempts
                    .SetValue("8192", 11) 'Receive Buffer Size
                    .SetValue(strCommandData(8), 12) 'Active/Passive
                    .SetValue("1", 13) 'Timestamp
                    If strCommandData(7) = "0" Then
                        .SetValue("ASCII", 14) 'Transfer Type
                    Else
                        .SetValue("IMAGE", 14) 'Transfer Type
                    End If
                    .SetValue(strCommandData(9), 15) 'Delay Seconds
                    .SetValue("0", 19) 'Use Secure FTP
                    .SetValue("None", 20) 'Secure FTP Command Channel
                    .SetValue("0", 21) 'Secure FTP Type
                    .SetValue("0", 22) 'Disable SSL session reuse
                    .SetValue("0", 23) 'Use FTP Proxy
                    ' Same proxy code table, read from old slot 13 and written to slot 24.
                    Select Case strCommandData(13)
                        Case Is = "0"
                            .SetValue("None", 24) 'Proxy Type
                        Case Is = "1"
                            .SetValue("Socks V4", 24) 'Proxy Type
                        Case Is = "2"
                            .SetValue("Socks V5", 24) 'Proxy Type
                        Case Is = "3"
                            .SetValue("SITE Hostname", 24) 'Proxy Type
                        Case Is = "4"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "5"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "6"
                            .SetValue("OPEN", 24) 'Proxy Type
                        Case Is = "7"
                            .SetValue("Pipe", 24) 'Proxy Type
                    End Select
                    .SetValue(strCommandData(14), 25) 'Proxy Server Name or IP Address
                    .SetValue(strCommandData(15), 26) 'Proxy Login Type
                    .SetValue(strCommandData(16), 27) 'Proxy Login
                    .SetValue(strCommandData(17), 28) 'Proxy Password
                    .SetValue("0", 29) 'Char set
                End With
            Case Is = "OUTLOOKRECEIVEMAIL"
                ReDim strNewString(19)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 16
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    .SetValue(strCommandData(18), 15) 'Start Sequence Number
                    .SetValue(strCommandData(20), 16) 'Expression Data
                    .SetValue(strCommandData(21), 17) 'Workflow Name
                    .SetValue(strCommandData(22), 18) 'Daemon Name
                    .SetValue(strCommandData(23), 19) 'UNC Path
                End With
            Case Is = "OUTLOOKSENDMAIL"
                ReDim strNewString(11)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 6
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    ' The "-|-" attachment separators become "}|{".
                    .SetValue(.GetValue(3).Replace("-|-", "}|{"), 3) 'Attachments
                    .SetValue(strCommandData(8), 5) 'Expression
                    .SetValue(strCommandData(9), 6) 'Workflow Name
                    .SetValue(strCommandData(10), 7) 'Daemon Name
                    .SetValue(strCommandData(11), 8) 'Schedule Total
                    .SetValue(strCommandData(12), 9) 'Filter
                    .SetValue(strCommandData(14), 10) 'Resend Interval
                    .SetValue(strCommandData(15), 11) 'Number of retries
                End With
            Case Is = "SMTPMAIL"
                ReDim strNewString(20)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 13
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    ' Every "|" in the CC list becomes "}|{".
                    .SetValue(.GetValue(10).Replace("|", "}|{"), 10) 'CC Address
                    .SetValue(strCommandData(24), 12) 'Compose Option
                    .SetValue(strCommandData(21), 13) 'Expression Parameter
                    .SetValue(strCommandData(19), 14) 'Daemon Name
                    .SetValue(strCommandData(20), 15) 'Workflow Name
                    .SetValue("0", 16) 'Schedule Total
                    .SetValue(strCommandData(16), 17) 'Number of Retries
                    .SetValue(strCommandData(15), 18) 'Resend Interval
                    ' Only "1" selects OnSuccess. Everything else gives None.
                    If strCommandData(17) = "1" Then
                        .SetValue("OnSuccess", 19) 'Send on successful completion of workflow only 
                    Else
                        .SetValue("None", 19) 'Send on successful completion of workflow only 
                    End If
                    .SetValue(strCommandData(25), 20) 'UNC Path
                End With
            ' This case reads old slots up to index 33.
            Case Is = "SECUREFTPDOWNLOAD"
                ReDim strNewString(35)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    For intLoop = 3 To 6
                        .SetValue(strCommandData(intLoop), intLoop - 2) 'Everything Else
                    Next intLoop
                    .SetValue(strCommandData(10), 5) 'File Name(s)
                    .SetValue(strCommandData(25), 6) 'Remote Path
                    .SetValue(strCommandData(26), 7) 'Local path
                    .SetValue(strCommandData(13), 8) 'Delay Attempts
                    .SetValue(strCommandData(11), 9) 'File Age (Improved in U2.5)
                    If strCommandData(14) = "1" Then
                        .SetValue("OVERWRITE", 10) 'File Exist Options
                    Else
                        .SetValue("SKIP", 10) 'File Exist Options
                    End If
                    .SetValue("8192", 11) 'Receive Buffer Size
                    .SetValue(strCommandData(8), 12) 'Active/Passive Mode
                    .SetValue(strCommandData(27), 13) 'Timestamp
                    If strCommandData(7) = "0" Then
                        .SetValue("ASCII", 14) 'Transfer Type
                    Else
                        .SetValue("IMAGE", 14) 'Transfer Type
                    End If
                    ' A value that contains a colon is split by character position. Character 0
                    ' goes to slot 15 and character 2 goes to slot 35, so "1:0" gives "1" and "0".
                    ' Without a colon, the whole value goes to slot 15 and slot 35 gets "0".
                    If strCommandData(9).Contains(":") Then
                        .SetValue(strCommandData(9).Substring(0, 1), 15) 'Connection Name
                        .SetValue(strCommandData(9).Substring(2, 1), 35) 'Connection Name
                    Else
                        .SetValue(strCommandData(9), 15) 'Connection Name
                        .SetValue("0", 35) 'Connection Name
                    End If
                    .SetValue(strCommandData(12), 17) 'Delay Seconds
                    .SetValue(strCommandData(26), 18) 'Remote File
                    .SetValue("0", 19) 'Delete Remote File
                    ' Secure channel codes "0" to "8" become names. Codes "0" and "7" both give
                    ' "Implicit", and codes "2" and "4" both give "Explicit". Any other code
                    ' leaves slot 20 unassigned.
                    Select Case strCommandData(28)
                        Case Is = "0"
                            .SetValue("Implicit", 20) 'Secure FTP Command Channel
                        Case Is = "1"
                            .SetValue("ControlOnly", 20) 'Secure FTP Command Channel 
                        Case Is = "2"
                            .SetValue("Explicit", 20) 'Secure FTP Command Channel
                        Case Is = "3"
                            .SetValue("ExplicitControlOnly", 20) 'Secure FTP Command Channel 
                        Case Is = "4"
                            .SetValue("Explicit", 20) 'Secure FTP Command Channel
                        Case Is = "5"
                            .SetValue("DataOnly", 20) 'Secure FTP Command Channel 
                        Case Is = "6"
                            .SetValue("ImplicitLogin", 20) 'Secure FTP Command Channel
                        Case Is = "7"
                            .SetValue("Implicit", 20) 'Secure FTP Command Channel 
                        Case Is = "8"
                            .SetValue("None", 20) 'Secure FTP Command Channel 
                    End Select
                    .SetValue(strCommandData(31), 21)
                    .SetValue(strCommandData(30), 22)
                    .SetValue(strCommandData(29), 23)
                    ' Same proxy code table as the other FTP cases, read from old slot 15.
                    Select Case strCommandData(15)
                        Case Is = "0"
                            .SetValue("None", 24) 'Proxy Type
                        Case Is = "1"
                            .SetValue("Socks V4", 24) 'Proxy Type
                        Case Is = "2"
                            .SetValue("Socks V5", 24) 'Proxy Type
                        Case Is = "3"
                            .SetValue("SITE Hostname", 24) 'Proxy Type
                        Case Is = "4"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "5"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "6"
                            .SetValue("OPEN", 24) 'Proxy Type
                        Case Is = "7"
                            .SetValue("Pipe", 24) 'Proxy Type
                    End Select
                    .SetValue(strCommandData(16), 25) 'Proxy Server Name or IP Address
                    .SetValue(strCommandData(17), 26) 'Proxy Login Type
                    .SetValue(strCommandData(18), 27) 'Proxy Login
                    .SetValue(strCommandData(19), 28) 'Proxy Password
                    .SetValue("0", 29) 'Root Certificate Identifier
                    .SetValue("0", 31) 'Root Certificate Identifier
                    .SetValue("20", 32) 'Root Certificate Identifier
                    ' A non-empty value must contain a colon, so that "a:b" puts "a" in slot 33
                    ' and "b" in slot 34. Without a colon, the lookup of element 1 fails and the
                    ' handler runs.
                    If strCommandData(33) <> "" Then
                        .SetValue(strCommandData(33).Split(":")(0), 33)
                        .SetValue(strCommandData(33).Split(":")(1), 34)
                    End If
                End With
            Case Is = "SECUREFTPUPLOAD"
                ReDim strNewString(35)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Host
                    .SetValue(strCommandData(4), 2) 'Port
                    .SetValue(strCommandData(5), 3) 'Username
                    .SetValue(strCommandData(6), 4) 'Password
                    .SetValue(strCommandData(11), 5) 'File Name(s)
                    .SetValue(strCommandData(10), 6) 'Local Path
                    .SetValue(strCommandData(18), 7) 'Remote Path
                    .SetValue(strCommandData(19), 8) 'Delay Attempts
                    .SetValue("8192", 11) 'Receive Buffer Size
                    .SetValue(strCommandData(8), 12) 'Active/Passive
                    .SetValue("1", 13) 'Timestamp
                    If strCommandData(7) = "0" Then
                        .SetValue("ASCII", 14) 'Transfer Type
                    Else
                        .SetValue("IMAGE", 14) 'Transfer Type
                    End If
                    .SetValue(strCommandData(9), 15) 'Delay Seconds
                    .SetValue("0", 19) 'Use Secure FTP
                    ' Same secure channel code table, read from old slot 20.
                    Select Case strCommandData(20)
                        Case Is = "0"
                            .SetValue("Implicit", 20) 'Secure FTP Command Channel
                        Case Is = "1"
                            .SetValue("ControlOnly", 20) 'Secure FTP Command Channel 
                        Case Is = "2"
                            .SetValue("Explicit", 20) 'Secure FTP Command Channel
                        Case Is = "3"
                            .SetValue("ExplicitControlOnly", 20) 'Secure FTP Command Channel 
                        Case Is = "4"
                            .SetValue("Explicit", 20) 'Secure FTP Command Channel
                        Case Is = "5"
                            .SetValue("DataOnly", 20) 'Secure FTP Command Channel 
                        Case Is = "6"
                            .SetValue("ImplicitLogin", 20) 'Secure FTP Command Channel
                        Case Is = "7"
                            .SetValue("Implicit", 20) 'Secure FTP Command Channel 
                        Case Is = "8"
                            .SetValue("None", 20) 'Secure FTP Command Channel 
                    End Select
                    .SetValue(strCommandData(23), 21)
                    .SetValue(strCommandData(22), 22)
                    .SetValue(strCommandData(21), 23)
                    ' Same proxy code table, read from old slot 13.
                    Select Case strCommandData(13)
                        Case Is = "0"
                            .SetValue("None", 24) 'Proxy Type
                        Case Is = "1"
                            .SetValue("Socks V4", 24) 'Proxy Type
                        Case Is = "2"
                            .SetValue("Socks V5", 24) 'Proxy Type
                        Case Is = "3"
                            .SetValue("SITE Hostname", 24) 'Proxy Type
                        Case Is = "4"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "5"
                            .SetValue("USER", 24) 'Proxy Type
                        Case Is = "6"
                            .SetValue("OPEN", 24) 'Proxy Type
                        Case Is = "7"
                            .SetValue("Pipe", 24) 'Proxy Type
                    End Select
                    .SetValue(strCommandData(14), 25) 'Proxy Server Name or IP Address
                    .SetValue(strCommandData(15), 26) 'Proxy Login Type
                    .SetValue(strCommandData(16), 27) 'Proxy Login
                    .SetValue(strCommandData(17), 28) 'Proxy Password
                    .SetValue("0", 29) 'Root Certificate Identifier
                    .SetValue("0", 31) 'Root Certificate Identifier
                    .SetValue("20", 32) 'Root Certificate Identifier
                    ' Same colon rule as SECUREFTPDOWNLOAD, using old slot 25.
                    If strCommandData(25) <> "" Then
                        .SetValue(strCommandData(25).Split(":")(0), 33)
                        .SetValue(strCommandData(25).Split(":")(1), 34)
                    End If
                    .SetValue(strCommandData(32), 35)
                End With
            Case Is = "SFTPDOWNLOAD"
                ReDim strNewString(20)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Host
                    .SetValue(strCommandData(4), 2) 'Port
                    .SetValue(strCommandData(5), 3) 'User Name
                    .SetValue(strCommandData(8), 4) 'Password
                    .SetValue(strCommandData(23), 5) 'File Name(s)
                    .SetValue(strCommandData(7), 6) 'Remote Path
                    .SetValue(strCommandData(10), 7) 'Local Path
                    .SetValue(strCommandData(11), 8) 'Delay Attempts
                    .SetValue(strCommandData(12), 9) 'File Age
                    .SetValue("0", 10) 'File Exist Option
                    .SetValue(strCommandData(25), 11) 'Timestamp
                    .SetValue(strCommandData(13), 12) 'Delay Seconds
                    .SetValue(strCommandData(26), 13) 'Remote File
                    .SetValue("1", 14) 'Delete Remote File
                    .SetValue("0", 15) 'Append to File
                    .SetValue("1", 17) 'Overwrite File
                    .SetValue(strCommandData(14), 18) 'Scheduling
                    .SetValue("Image", 19) 'File Type
                    .SetValue("1111", 20) 'File Permission
                End With
            Case Is = "SFTPUPLOAD"
                ReDim strNewString(20)
                With strNewString
                    .SetValue(strCommandData(0), 0) 'Command Name
                    .SetValue(strCommandData(3), 1) 'Host
                    .SetValue(strCommandData(4), 2) 'Port
                    .SetValue(strCommandData(5), 3) 'User Name
                    .SetValue(strCommandData(8), 4) 'Password
                    .SetValue(strCommandData(19), 5) 'File Name(s)
                    .SetValue(strCommandData(7), 6) 'Remote Path
                    .SetValue(strCommandData(12), 7) 'Local Path
                    .SetValue(strCommandData(10), 8) 'Delay Attempts
                    .SetValue("1", 9) 'File Age
                    .SetValue(strCommandData(11), 10) 'Timestamp
                    .SetValue("0", 11) 'Delay Seconds
                    .SetValue("OVERWRITE", 12) 'Remote File
                    .SetValue("0", 13) 'Remote File
                    .SetValue("0", 14) 'Append to File
                    .SetValue("*.*", 15) 'Overwrite File
                    .SetValue("1", 17) 'Scheduling
                    .SetValue(strCommandData(13), 18) 'File Type
                    .SetValue("Image", 19) 'Remote File
                    .SetValue("1111", 20) 'File Permission
                End With
            ' An unknown command keeps only its name and gets one empty parameter. All other old
            ' fields are dropped.
            Case Else
                ReDim strNewString(1)
                strNewString.SetValue(strCommandData(0), 0) 'Command Name
                strNewString.SetValue("", 1) 'No Parameters
        End Select
        ' Return comes before the label, so the handler code runs only when On Error jumps to it.
        Return strNewString

        'Errors
ReorderCommandData_Error:
        ' After the message, the function ends without assigning a result, so the caller gets
        ' Nothing. The error is not rethrown.
        MessageBox.Show(String.Concat("Error in ReorderCommandData: ", Err.Description), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Function
#End Region

#End Region

End Module
