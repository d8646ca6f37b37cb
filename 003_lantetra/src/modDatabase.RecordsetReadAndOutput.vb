' Reads values out of in-memory recordsets held in gDatabase by handle, and copies whole
' recordsets into a table on another connection. CheckRecordSet is the shared guard: each entry
' point first confirms the handle with HandleUsed and then checks that the recordset has a table
' and rows. rsCommandInterpreter answers READ, RECORD and COUNT requests from a split command
' array. ForEachRecord walks the cursor one record per call, and Output2Database builds and runs
' CREATE, DROP, DELETE and INSERT statements. Every routine logs failures through LogMessage
' instead of raising them.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic



Partial Module modDatabase

    '
    ' all private variables:
    '

#Region " Recordset functions "

    ''' <summary>
    ''' Returns True only when the handle's table exists, intNumrec is non-zero and the table has
    ''' rows; each failing test logs its own warning. Any runtime error is logged, and the function
    ''' then returns its default False.
    ''' </summary>
    Private Function CheckRecordSet(ByVal strHandle As String) As Boolean
        On Error GoTo Err_Handler

        If gDatabase.Item(strHandle).rsTable1 Is Nothing Then
            Call modCommonDaemons.LogMessage(">>> WARNING: RecordSet [" & strHandle & "] contains nothing (no table)!", modCommonAll.LogMessageEnum.eWarning, True)
            Return (False)

        ElseIf gDatabase.Item(strHandle).intNumrec = 0 Then
            Call modCommonDaemons.LogMessage(">>> WARNING: RecordSet [" & strHandle & "] contains no data (numrec=0)!", modCommonAll.LogMessageEnum.eWarning, True)
            Return (False)

        ElseIf gDatabase.Item(strHandle).rsTable1.Rows.Count = 0 Then
            Call modCommonDaemons.LogMessage(">>> WARNING: RecordSet [" & strHandle & "] not open or contains no data (no rows)!", modCommonAll.LogMessageEnum.eWarning, True)
            Return (False)
        End If

        Return (True)

Exit_Handler:
        Exit Function

Err_Handler:
        Call modCommonDaemons.LogMessage(">>> ERROR in CheckRecordSet: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
        GoTo Exit_Handler
    End Function

    ''' <summary>
    ''' Data(1) selects the subcommand and Data(2) the handle; what Data(3) and Data(4) mean depends
    ''' on the subcommand. An unknown handle gives "_UNKNOWN_HANDLE_", and a failed recordset check
    ''' gives "" ("0" for COUNT). On a runtime error the function returns whatever value it held so
    ''' far.
    ''' </summary>
    Friend Function rsCommandInterpreter(ByVal Data() As String) As String
        On Error GoTo Err_Handler

        Dim i As Integer
        Dim objValue As Object

        Select Case Data(1).ToUpper
            Case "READ"
                If Not HandleUsed(Data(2)) Then Return "_UNKNOWN_HANDLE_"
                If Not CheckRecordSet(Data(2)) Then Return ""

                ' A row number of 0 means the current cursor record, and any other value is an
                ' absolute row index; e.g. Data(4)="5" reads row 5 wherever the cursor is.
                If CInt(Data(4)) = 0 Then
                    i = gDatabase.Item(Data(2)).intCurrentRecord
                Else
                    i = CInt(Data(4))
                End If
                ' Data(3) is a column ordinal when numeric ("2" reads the third column), otherwise
                ' a column name.
                If IsNumeric(Data(3)) Then
                    Return (gDatabase.Item(Data(2)).rsTable1.Rows.Item(i).Item(CInt(Data(3))).ToString)
                Else
                    Return (gDatabase.Item(Data(2)).rsTable1.Rows.Item(i).Item(Data(3)).ToString)
                End If

            ' Joins every field of the current record with the delimiter in Data(3), writing
            ' DBNull fields as empty text.
            Case "RECORD"
                If Not HandleUsed(Data(2)) Then Return "_UNKNOWN_HANDLE_"
                If Not CheckRecordSet(Data(2)) Then Return ""

                rsCommandInterpreter = ""
                rsCommandInterpreter = ""
                For Each objValue In gDatabase.Item(Data(2)).rsTable1.Rows.Item(gDatabase.Item(Data(2)).intCurrentRecord).ItemArray
                    If Not IsDBNull(objValue) Then
                        rsCommandInterpreter &= objValue.ToString
                    End If
                    rsCommandInterpreter &= Data(3)
                Next

                ' remove last delimiter:
                If Right(rsCommandInterpreter, Data(3).Length) = Data(3) Then
                    rsCommandInterpreter = Left(rsCommandInterpreter, rsCommandInterpreter.Length - Data(3).Length)
                End If

                Return rsCommandInterpreter

            Case "COUNT"
                If Not HandleUsed(Data(2)) Then Return "_UNKNOWN_HANDLE_"
                ' COUNT reports the stored intNumrec rather than counting the table's rows.
                If Not CheckRecordSet(Data(2)) Then Return "0"

                Return gDatabase.Item(Data(2)).intNumrec.ToString

            Case Else
                Return "_UNKNOWN_FUNCTION_" & Data(1) & "_"
        End Select

Exit_Handler:
        Exit Function

Err_Handler:
        Call modCommonDaemons.LogMessage(">>> ERROR in rsCommandInterpreter: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
        GoTo Exit_Handler
    End Function

    ''' <summary>
    ''' Each call consumes one record. It copies column strColname of the current record into the
    ''' named user variable, or into gForEachValue for the "&lt;ForEachValue&gt;" marker, then
    ''' advances the cursor. A caller loops until False: with intNumrec=3, cursor positions 0, 1 and
    ''' 2 return True and the fourth call returns False.
    ''' </summary>
    Friend Function ForEachRecord(ByVal strHandle As String, ByVal strColname As String, ByVal strVarname As String) As Boolean
        On Error GoTo Err_Handler

        Dim strValue As String = ""

        ' check parameters:
        If Not HandleUsed(strHandle) Then
            Call modCommonDaemons.LogMessage(">>> ERROR in ForEachRecord: unknown handle [" & strHandle & "]", modCommonAll.LogMessageEnum.eError, True)
            Return (False)
        End If

        ' check recordset:
        If Not CheckRecordSet(strHandle) Then Return (False)

        ' at EOF?
        If gDatabase.Item(strHandle).intCurrentRecord >= gDatabase.Item(strHandle).intNumrec Then Return (False)

        ' get value to set or increase variable with:
        If Not IsDBNull(gDatabase.Item(strHandle).rsTable1.Rows.Item(gDatabase.Item(strHandle).intCurrentRecord).Item(strColname)) Then
            strValue = gDatabase.Item(strHandle).rsTable1.Rows.Item(gDatabase.Item(strHandle).intCurrentRecord).Item(strColname).ToString
        Else
            strValue = ""
        End If

        ' put in variable and move cursor to next record:
        If strVarname = "<ForEachValue>" Then
            gForEachValue = strValue
        Else
            Call modCommonDaemons.SetUserVar(strVarname, strValue)
        End If
        ' MoveNext runs only after the value is stored, so the next call reads the following
        ' record.
        gDatabase.Item(strHandle).MoveNext()

        Call modCommonDaemons.LogMessage(" • column [" & strColname & "] contains [" & strValue & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)

        Return (True)

Exit_Handler:
        Exit Function

Err_Handler:
        Call modCommonDaemons.LogMessage(">>> ERROR in ForEachRecord: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
        GoTo Exit_Handler
    End Function

    ''' <summary>
    ''' Copies every row of the input handle's recordset into table Data(3) on the output handle's
    ''' connection. Data(4)="CREATE" drops and recreates the table; otherwise Data(5)="1" empties it
    ''' first. Data(6) names an optional integer ID column numbered from Data(7), and Data(8) names
    ''' a conversion table that is loaded before any rows are written.
    ''' </summary>
    Friend Sub Output2Database(ByVal Data() As String)
        On Error GoTo Err_Handler

        Dim strSQL As String

        ' check parameters:
        If Not HandleUsed(Data(1)) Then
            Call modCommonDaemons.LogMessage(">>> ERROR in Output2Database: unknown input handle [" & Data(1) & "]", modCommonAll.LogMessageEnum.eError, True)
            Exit Sub
        End If
        If Not HandleUsed(Data(2)) Then
            Call modCommonDaemons.LogMessage(">>> ERROR in Output2Database: unknown output handle [" & Data(2) & "]", modCommonAll.LogMessageEnum.eError, True)
            Exit Sub
        End If

        ' check recordset:
        If Not CheckRecordSet(Data(1)) Then Exit Sub

        ' MySQL trick: start ID values with this number:
        Dim lngStartID As Integer = CInt(Data(7))

        ' other local variables:
        Dim i As Integer
        Dim rowResult As System.Data.DataRow
        Dim column As DataColumn
        Dim lCount As Integer = 0       ' number of rows processed


        ' first, try and load conversion table found in MediaBase:
        Call LoadConversionTable(Data(8))
        If lConversionTable.Count > 0 Then
            Call modCommonDaemons.LogMessage(" • using conversion table [" & Data(8) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
        End If

        ' if wanted: create a table (except for intImportID):
        If Data(4) = "CREATE" Then
            ' define new table:
            strSQL = "CREATE TABLE " & Data(3) & " ("
            ' The ID column comes first and is typed int. Each source column follows, typed by
            ' GetDataType from the input connection's driver, and the last comma is replaced by
            ' ")". Example: ID "id" with columns Name and Age gives "CREATE TABLE t (id int,Name
            ' <type>,Age <type>)".
            If Data(6) <> "" Then strSQL &= Data(6) & " int,"

            For Each column In gDatabase.Item(Data(1)).rsTable1.Columns
                strSQL &= column.ColumnName
                strSQL &= " " & GetDataType(column, gDatabase.Item(Data(1)).dbDriver) & ","
            Next
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & ")"

            ' try to drop this table:
            If gDatabase.Item(Data(2)).dbCON.Query("DROP TABLE " & Data(3)) Then
                Call modCommonDaemons.LogMessage(" • dropped table [" & Data(3) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
            End If

            ' (re)create it:
            If gDatabase.Item(Data(2)).dbCON.Query(strSQL) Then
                Call modCommonDaemons.LogMessage(" • created table [" & Data(3) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
            Else
                Call modCommonDaemons.LogMessage(">>> ERROR in Output2Database: " & gDatabase.Item(Data(2)).dbCON.ErrorMessage, modCommonAll.LogMessageEnum.eError, True)
                Exit Sub
            End If

        ElseIf Data(5) = "1" Then
            ' truncate table:
            If Not gDatabase.Item(Data(2)).dbCON.Query("DELETE FROM " & Data(3)) Then
                Call modCommonDaemons.LogMessage(">>> ERROR in rsOutput2Database: " & gDatabase.Item(Data(2)).dbCON.ErrorMessage, modCommonAll.LogMessageEnum.eError, True)
                Exit Sub

            Else
                Call modCommonDaemons.LogMessage(" • truncated table [" & Data(3) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
            End If
        End If

        ' insert data in new table
        Call modCommonDaemons.LogMessage("-- Inserting data from [" & Data(1) & "] into [" & Data(2) & ":" & Data(3) & "]...", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
        ' Column names and values both skip DBNull fields and walk the columns in the same order,
        ' so the two lists stay aligned; a NULL field is simply left out of that row's INSERT.
        For Each rowResult In gDatabase.Item(Data(1)).rsTable1.Rows
            strSQL = "INSERT INTO " & Data(3) & " ("
            If Data(6) <> "" Then strSQL &= Data(6) & ","
            For Each column In gDatabase.Item(Data(1)).rsTable1.Columns
                If Not IsDBNull(rowResult.Item(column.ColumnName)) Then
                    strSQL &= column.ColumnName & ","
                End If
            Next
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & ") VALUES ("

            ' export values:
            If Data(6) <> "" Then
                ' The ID is written as a quoted literal and grows by one per inserted row, so rows
                ' are numbered Data(7), Data(7)+1, and so on.
                strSQL &= "'" & lngStartID.ToString & "',"
            End If
            For i = 0 To gDatabase.Item(Data(1)).rsTable1.Columns.Count - 1
                If Not IsDBNull(rowResult.Item(i)) Then
                    ' Each value passes through DataTranslate and then has its single quotes
                    ' doubled, so O'Neil is sent as 'O''Neil'.
                    strSQL &= "'" & Replace(DataTranslate(rowResult.Item(i).ToString), "'", "''") & "',"
                End If
            Next
            strSQL = strSQL.Substring(0, strSQL.Length - 1) & ")"

            ' The first failing INSERT stops the copy and logs its SQL; rows already inserted stay
            ' in the target table.
            If Not gDatabase.Item(Data(2)).dbCON.Query(strSQL) Then
                Call modCommonDaemons.LogMessage(">>> ERROR in rsOutput2Database: " & gDatabase.Item(Data(2)).dbCON.ErrorMessage, modCommonAll.LogMessageEnum.eError, True)
                Call modCommonDaemons.LogMessage(">>> INSERT: " & strSQL, modCommonAll.LogMessageEnum.eError, True)
                Exit Sub
            End If
            lngStartID += 1
            lCount += 1

            ' logging:
            If lCount Mod 1000 = 0 Then
                Call modCommonDaemons.LogMessage(lCount.ToString & " rows inserted into [" & Data(3) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
            End If
        Next rowResult
        If lCount = 1 Then
            Call modCommonDaemons.LogMessage(lCount.ToString & " • row inserted into [" & Data(3) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
        Else
            Call modCommonDaemons.LogMessage(lCount.ToString & " • rows inserted into [" & Data(3) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
        End If

Exit_Handler:
        Exit Sub

Err_Handler:
        Call modCommonDaemons.LogMessage(">>> ERROR in rsOutput2Database: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
        GoTo Exit_Handler
    End Sub


#End Region

End Module
