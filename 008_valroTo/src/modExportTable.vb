' Exports a table or query into a file and writes SQL scripts that rebuild the target table and
' its indexes, all driven by the positional string array Data. RunExportTable runs two phases. In
' the first, it either shells out to bcp through BCPexport, or opens an ODBC or SQL Server export
' object, runs a query and streams the rows through ExportRecordset. In the second, it reads
' INFORMATION_SCHEMA.COLUMNS, the index schema and sys.indexes to build CREATE TABLE, CREATE INDEX
' and PRIMARY KEY text, and hands each script to Save2Variable. Module-level fields are shared
' across these steps: cIndexes groups index rows during one run, and myProcess, lTimer and
' intTimer connect the bcp process to its event handlers and timeout counter.
Imports System.Text.RegularExpressions

Module modExportTable
    ''' <summary>
    ''' Index descriptors of the current run, keyed by index name. RunExportTable replaces this at
    ''' its start and sets it to Nothing after writing the index script, so its contents are valid
    ''' only within one run.
    ''' </summary>
    Dim cIndexes As New Collection

    ''' <summary>
    ''' Seconds counted by lTimer_Elapsed while BCPexport waits in halt mode; BCPexport resets it to
    ''' 0 before each wait.
    ''' </summary>
    Dim intTimer As Integer = 0
    ''' <summary>
    ''' Ticks once per second. Because it is WithEvents, assigning a new Timer in BCPexport moves
    ''' the Elapsed handler to the new instance.
    ''' </summary>
    Dim WithEvents lTimer As New Timers.Timer(1000)
    ''' <summary>
    ''' Declared WithEvents so that the two DataReceived handlers below are attached to whichever
    ''' Process BCPexport creates.
    ''' </summary>
    Dim WithEvents myProcess As Process

    ''' <summary>
    ''' One index gathered from the schema rows. Columns holds the index's column names in schema
    ''' row order, each followed by a colon, e.g. "Id:Code:".
    ''' </summary>
    Private Class clsIndex
        Public Name As String
        Public Unique As Boolean
        Public PrimaryKey As Boolean
        Public isClustered As Boolean
        Public FillFactor As String
        Public Columns As String
        Public isPadded As Boolean
        Public IgnoreDupKey As Boolean
        Public AllowRowLocks As Boolean
        Public AllowPageLocks As Boolean
    End Class

    ''' <summary>
    ''' Fires only when BCPexport redirects stderr and calls BeginErrorReadLine. At end of stream
    ''' e.Data is Nothing, which VB compares equal to "", so both that and blank lines are skipped.
    ''' </summary>
    Private Sub myProcess_ErrorDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles myProcess.ErrorDataReceived

        If e.Data <> "" Then
            LogMessage(e.Data, LogMessageEnum.eError, True, False)
        End If

    End Sub

    ''' <summary>
    ''' Counterpart for stdout lines of bcp; these are logged at normal level instead of error
    ''' level.
    ''' </summary>
    Private Sub myProcess_OutputDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles myProcess.OutputDataReceived

        If e.Data <> "" Then
            LogMessage(e.Data, LogMessageEnum.eNormal, True, False)
        End If

    End Sub

    ''' <summary>
    ''' Data carries every dialog setting by position. DataOrg supplies the names (DataOrg(23),
    ''' DataOrg(25)) under which the generated scripts are stored. Phase one exports rows unless
    ''' Data(16) is "S"; phase two builds scripts when Data(16) is "S" or "B".
    ''' </summary>
    Friend Sub RunExportTable(ByVal Data() As String, ByVal DataOrg() As String)
        Try

            ' Reused as the loop variable of both For Each passes over cIndexes below.
            Dim oCurIndex As New clsIndex
            cIndexes = New Collection

            ' Export 

            ' Data(16) holds what the dialog exports: T the rows to the file, S the SQL scripts, B
            ' both. Any other value exports the rows, as the dialog reads it.
            If Data(16) <> "S" Then

                ' "1" selects the bcp utility; any other value reads the rows through an export
                ' object and writes the file here.
                If Data(10) = "1" Then

                    LogMessage("Export database " & Data(6) & " from " & Data(8) & " started", LogMessageEnum.eNormal, gAutoLog, False)
                    LogMessage("Starting", LogMessageEnum.eNormal, gAutoLog, False)

                    ' BCPexport logs its own details; only the overall result is reported here.
                    If BCPexport(Data) Then
                        LogMessage("Ok", LogMessageEnum.eNormal, gAutoLog, False)
                    Else
                        LogMessage("Export error", LogMessageEnum.eError, True, False)
                    End If

                    LogMessage("End", LogMessageEnum.eNormal, gAutoLog, False)

                Else

                    ' Untyped, so it is late-bound: the two export classes expose different
                    ' property names (DataSource vs Server), and members are resolved at run time.
                    Dim lDatabase
                    LogMessage("Anonymize data", LogMessageEnum.eNormal, gAutoLog, False)
                    LogMessage("Source table is " & Data(6), LogMessageEnum.eNormal, gAutoLog, False)

                    ' The source page of the dialog: ODBC (or none) uses the ODBC export class,
                    ' Microsoft SQL Server the SQL Server one.
                    If (Data(28) = "ODBC") Or (Data(28) = "") Then
                        lDatabase = New DatabaseODBCexport
                        lDatabase.DataSource = Data(1)
                        lDatabase.Username = Data(2)
                        lDatabase.Password = Data(3)
                        lDatabase.Database = Data(4)
                        ' For ODBC Data(5) is a timeout, while the SQL Server branch reads Data(5)
                        ' as two flag characters.
                        lDatabase.ConnectionTimeout = Data(5)
                        LogMessage("Load " & Data(1) & " database", LogMessageEnum.eNormal, gAutoLog, False)
                    Else
                        lDatabase = New DatabaseSQLSERVERexport
                        lDatabase.Server = Data(1)
                        lDatabase.Database = Data(2)
                        lDatabase.Username = Data(3)
                        lDatabase.Password = Data(4)
                        ' Each character goes through CBool of a one-digit string. For example,
                        ' "10" turns UseLogonIdentity on and PersisSecurityInfo off. A string
                        ' shorter than two characters makes Substring throw, which ends in the
                        ' outer Catch.
                        lDatabase.UseLogonIdentity = CBool(Data(5).Substring(0, 1))
                        lDatabase.PersisSecurityInfo = CBool(Data(5).Substring(1, 1))
                        LogMessage("Load " & Data(1) & " database", LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                    ' On failure nothing is queried or exported; only the error text is logged.
                    If lDatabase.Open Then

                        ' Data(14) is "1" when the dialog's query (Data(15)) is exported instead
                        ' of the table.
                        If Data(14) = "1" Then
                            ' Every "]" becomes "].[", and the same rewritten text is both logged
                            ' and executed.
                            LogMessage("Open view " & Data(15).Replace("]", "].["), LogMessageEnum.eNormal, gAutoLog, False)
                            ' A failed query is only logged; the flow still goes on to
                            ' ExportRecordset.
                            If Not lDatabase.Query(Data(15).Replace("]", "].[")) Then
                                LogMessage("Open error " & lDatabase.ErrorMessage, LogMessageEnum.eError, True, False)
                            End If
                        Else
                            ' Data(6) is inserted as typed, so any brackets or schema prefix must
                            ' already be in the value.
                            If Not lDatabase.Query("select * From " & Data(6)) Then
                                LogMessage("Open error " & lDatabase.ErrorMessage, LogMessageEnum.eError, True, False)
                            End If
                        End If

                        ' ExportRecordset consumes the reader opened by the Query call just above,
                        ' so the two calls must stay in this order.
                        If ExportRecordset(lDatabase, Data) Then
                            LogMessage("Ok", LogMessageEnum.eNormal, gAutoLog, False)
                        Else
                            LogMessage("Export error", LogMessageEnum.eError, True, False)
                        End If

                    Else

                        LogMessage("Data access error. " & lDatabase.ErrorMessage, LogMessageEnum.eError, True, False)

                    End If

                    ' Closed whether or not Open succeeded.
                    lDatabase.Connection.Close()
                    lDatabase = Nothing

                    LogMessage("End", LogMessageEnum.eNormal, gAutoLog, False)

                End If

            End If

            ' The SQL scripts of the target table, for S or B.
            If (Data(16) = "S") Or (Data(16) = "B") Then

                '  Save Indix

                LogMessage("Save indexes", LogMessageEnum.eNormal, gAutoLog, False)

                ' Only adds a log line; the review setting does not change the scripts built
                ' below.
                If Data(30) = langReview Then
                    LogMessage("Need Review ", LogMessageEnum.eNormal, gAutoLog, False)
                End If

                ' Accumulates the script text. It holds the CREATE TABLE script first, then is
                ' cleared and reused for the index script.
                Dim mJoinIndexes As String = ""
                Dim mTable As String
                ' An empty Data(27) means the ODBC target page. In that case the table name comes
                ' from Data(18); otherwise it comes from Data(29).
                If Data(27) = "" Then
                    mTable = Data(18)
                Else
                    mTable = Data(29)
                End If

                ' Target connection, separate from the source connection used in phase one. The
                ' same ODBC/SQL Server field mapping shifts to Data(17) through Data(21).
                Dim lDatabase

                ' The target page of the dialog, ODBC or SQL Server.
                If (Data(27) = "ODBC") Or (Data(27) = "") Then

                    lDatabase = New DatabaseODBCexport

                    lDatabase.DataSource = Data(17)
                    lDatabase.Username = Data(19)
                    lDatabase.Password = Data(20)
                    lDatabase.Database = Data(21)

                    LogMessage("Load " & Data(17) & " database", LogMessageEnum.eNormal, gAutoLog, False)

                Else

                    lDatabase = New DatabaseSQLSERVERexport

                    lDatabase.Server = Data(17)
                    lDatabase.Database = Data(18)
                    lDatabase.Username = Data(19)
                    lDatabase.Password = Data(20)
                    ' Same two-character flag layout as Data(5) on the source side.
                    lDatabase.UseLogonIdentity = CBool(Data(21).Substring(0, 1))
                    lDatabase.PersisSecurityInfo = CBool(Data(21).Substring(1, 1))

                    LogMessage("Load " & Data(17) & " database", LogMessageEnum.eNormal, gAutoLog, False)

                End If

                ' Both script parts below run on this single open connection; if it fails, nothing
                ' is saved.
                If lDatabase.Open Then

                    If Data(22) = langIndexRename Then

                        LogMessage("Rename index of table " & mTable & " to real name", LogMessageEnum.eNormal, gAutoLog, False)

                        ' With the always-cluster mode only the _Temp table is dropped. Otherwise
                        ' both the table and its _Temp copy get DROP TABLE IF EXISTS lines ahead
                        ' of the CREATE.
                        If Data(31) = langCluster Or Data(30) = langClusterAlways Then

                            If Data(30) = langClusterAlways Then
                                mJoinIndexes = "DROP TABLE IF EXISTS [" & mTable & "_Temp]" & vbNewLine
                            Else
                                mJoinIndexes = "DROP TABLE IF EXISTS [" & mTable & "]" & vbNewLine & "DROP TABLE IF EXISTS [" & mTable & "_Temp]" & vbNewLine
                            End If

                        End If

                        mJoinIndexes = mJoinIndexes & "CREATE TABLE [" & mTable & "] (" & vbNewLine

                        ' Single quotes in the table name are doubled for the literal, e.g. O'Neil
                        ' becomes 'O''Neil'. ORDER BY ORDINAL_POSITION keeps the columns in table
                        ' order.
                        If lDatabase.Query("SELECT COLUMN_NAME, DATA_TYPE, CHARACTER_MAXIMUM_LENGTH, NUMERIC_PRECISION, NUMERIC_SCALE, DATETIME_PRECISION, IS_NULLABLE FROM INFORMATION_SCHEMA.COLUMNS WHERE TABLE_NAME = '" & Replace(mTable, "'", "''") & "' ORDER BY ORDINAL_POSITION") Then
                            ' Read.Read advances the reader one row; Read()(name) reads a column
                            ' of the current row.
                            While lDatabase.Read.Read
                                ' Emits the name and type as bracketed identifiers, e.g. "
                                ' [Code] [nvarchar]"; the size suffix follows below.
                                mJoinIndexes = mJoinIndexes & "    [" & lDatabase.Read()("COLUMN_NAME") & "] [" & lDatabase.Read()("DATA_TYPE") & "]"

                                ' Appending "" turns a DBNull length into an empty string.
                                Dim mLength As String = lDatabase.Read()("CHARACTER_MAXIMUM_LENGTH") & ""
                                ' SQL Server reports -1 for the (max) types, so an nvarchar column
                                ' with -1 becomes "(max)".
                                If mLength = "-1" Then
                                    mLength = "max"
                                End If

                                ' Only the listed types get a size suffix; types such as int, bit
                                ' or datetime are written bare.
                                Select Case lDatabase.Read()("DATA_TYPE")
                                    Case "varchar"
                                        mJoinIndexes = mJoinIndexes & "(" & mLength & ")"
                                    Case "datetime2"
                                        mJoinIndexes = mJoinIndexes & "(" & lDatabase.Read()("DATETIME_PRECISION") & ")"
                                    Case "time"
                                        mJoinIndexes = mJoinIndexes & "(" & lDatabase.Read()("DATETIME_PRECISION") & ")"
                                    Case "decimal"
                                        ' Precision and scale come from separate columns, e.g. 18
                                        ' and 2 give "(18, 2)".
                                        mJoinIndexes = mJoinIndexes & "(" & lDatabase.Read()("NUMERIC_PRECISION") & ", " & lDatabase.Read()("NUMERIC_SCALE") & ")"
                                    Case "nvarchar"
                                        mJoinIndexes = mJoinIndexes & "(" & mLength & ")"
                                    Case "numeric"
                                        mJoinIndexes = mJoinIndexes & "(" & lDatabase.Read()("NUMERIC_PRECISION") & ", " & lDatabase.Read()("NUMERIC_SCALE") & ")"
                                    Case "char"
                                        mJoinIndexes = mJoinIndexes & "(" & mLength & ")"
                                    Case "datetimeoffset"
                                        mJoinIndexes = mJoinIndexes & "(" & lDatabase.Read()("DATETIME_PRECISION") & ")"
                                    Case "nchar"
                                        mJoinIndexes = mJoinIndexes & "(" & mLength & ")"
                                    Case "varbinary"
                                        mJoinIndexes = mJoinIndexes & "(" & mLength & ")"
                                End Select

                                Dim mNull As String = " NULL"
                                ' Any IS_NULLABLE value other than "NO" yields " NULL".
                                If lDatabase.Read()("IS_NULLABLE") = "NO" Then
                                    mNull = " NOT NULL"
                                End If
                                ' Every column line ends with a comma and a line break; the trim
                                ' below removes the last one.
                                mJoinIndexes = mJoinIndexes & mNull & "," & vbNewLine
                            End While
                        End If

                        ' Removes the final comma and the two-character vbNewLine. For example, "
                        ' [Id] [int] NOT NULL,\r\n" ends as "    [Id] [int] NOT NULL\r\n)\r\n".
                        mJoinIndexes = mJoinIndexes.Substring(0, mJoinIndexes.Length - 3) & vbNewLine & ")" & vbNewLine

                        ' The script is stored under the name given in DataOrg(23) rather than
                        ' written to a file here.
                        Save2Variable(DataOrg(23), mJoinIndexes)
                        LogMessage("End rename collected into " & DataOrg(23), LogMessageEnum.eNormal, gAutoLog, False)

                    End If

                    If Data(24) = langClusterAndIndex Then

                        LogMessage("Create index primary key and clustered of table " & mTable & " started", LogMessageEnum.eNormal, gAutoLog, False)
                        ' Clears the CREATE TABLE text so that it is not repeated in the index
                        ' script.
                        mJoinIndexes = ""  ' must reset on save pk

                        ' Restrictions array passed to SchemaIndexes. The SQL Server form has five
                        ' slots with the table name in the last slot; the ODBC form has three
                        ' slots with the table name in the third.
                        Dim SQLColumsUsed() As String = {Nothing, Nothing, Nothing, Nothing, mTable}
                        If (Data(27) = "ODBC") Or (Data(27) = "") Then
                            SQLColumsUsed = {Nothing, Nothing, mTable}
                        End If

                        ' The restrictions' length and the slot holding the table name differ
                        ' between the two backends.
                        Dim rDataBaseData As DataTable = lDatabase.SchemaIndexes(SQLColumsUsed)

                        ' The schema returns one row per index column, so an index with three
                        ' columns arrives as three rows with the same index_name.
                        For Each rIndex As DataRow In rDataBaseData.Rows

                            ' A later row of an already seen index only adds its column to that
                            ' index's Columns text.
                            If indexExists(rIndex("index_name")) Then

                                If (Data(27) = "ODBC") Or (Data(27) = "") Then

                                    If rIndex("column_order") = "ASC" Then
                                        ' Both branches append the same text, so the sort
                                        ' direction is not carried into the script.
                                        cIndexes(rIndex("index_name")).Columns &= rIndex("column_name") & ":"
                                    Else
                                        cIndexes(rIndex("index_name")).Columns &= rIndex("column_name") & ":"
                                    End If

                                Else

                                    If rIndex("index_order") = 1 Then
                                        cIndexes(rIndex("index_name")).Columns &= rIndex("column_name") & ":"
                                    Else
                                        cIndexes(rIndex("index_name")).Columns &= rIndex("column_name") & ":"
                                    End If

                                End If

                            Else

                                ' First row of a new index: create the descriptor and load its
                                ' options from sys.indexes.
                                oCurIndex = New clsIndex
                                oCurIndex.Name = rIndex("index_name")

                                ' Looks the index up by name only and uses the first row returned;
                                ' the name's quotes are doubled as in the column query.
                                If lDatabase.Query("select * from sys.indexes where name = '" & Replace(CStr(rIndex("index_name")), "'", "''") & "'") Then

                                    If lDatabase.Read.Read Then

                                        With oCurIndex
                                            .PrimaryKey = lDatabase.Read()("is_primary_key")
                                            .Unique = lDatabase.Read()("is_unique")
                                            .PrimaryKey = lDatabase.Read()("is_primary_key")
                                            .IgnoreDupKey = lDatabase.Read()("ignore_dup_key")
                                            ' IGNORE_DUP_KEY applies only to unique indexes in SQL
                                            ' Server, so it is forced off for non-unique ones.
                                            If Not .Unique Then
                                                .IgnoreDupKey = False
                                            End If
                                            .isPadded = lDatabase.Read()("is_padded")
                                            .AllowRowLocks = lDatabase.Read()("allow_row_locks")
                                            .AllowPageLocks = lDatabase.Read()("allow_page_locks")
                                            ' fill_factor is kept as text. A value of 0 means the
                                            ' server default, and the script then omits
                                            ' FILLFACTOR.
                                            .FillFactor = lDatabase.Read()("fill_factor").ToString.Trim
                                            ' type_desc is trimmed and upper-cased before it is
                                            ' compared with langClustered. Anything else,
                                            ' including a missing row, leaves isClustered False.
                                            Dim mTipo As String = lDatabase.Read()("type_desc").ToString.Trim.ToUpper
                                            If mTipo = langClustered Then
                                                .isClustered = True
                                            Else
                                                .isClustered = False
                                            End If
                                        End With

                                    Else
                                        ' The descriptor is still added, with its option fields
                                        ' left at their defaults.
                                        LogMessage("Index " & oCurIndex.Name & " properties not found", LogMessageEnum.eError, True, False)
                                    End If

                                Else
                                    LogMessage("Index properties error " & lDatabase.ErrorMessage, LogMessageEnum.eError, True, False)
                                End If

                                If (Data(27) = "ODBC") Or (Data(27) = "") Then
                                    If rIndex("column_order") = "ASC" Then
                                        ' Columns starts over with this row's column; later rows
                                        ' of the same index append to it.
                                        oCurIndex.Columns = rIndex("column_name") & ":"
                                    Else
                                        oCurIndex.Columns = rIndex("column_name") & ":"
                                    End If
                                Else
                                    If rIndex("index_order") = 1 Then
                                        oCurIndex.Columns = rIndex("column_name") & ":"
                                    Else
                                        oCurIndex.Columns = rIndex("column_name") & ":"
                                    End If
                                End If

                                ' The index name is the Collection key that indexExists looks up
                                ' on later rows.
                                cIndexes.Add(oCurIndex, oCurIndex.Name)

                            End If

                        Next

                        ' The index script starts empty; everything up to this point has only
                        ' filled cIndexes.
                        mJoinIndexes = ""

                        ' First pass: every index that is not a primary key. Primary keys are
                        ' written in the second pass, so they come after all other indexes in the
                        ' saved script.
                        For Each oCurIndex In cIndexes

                            If Not oCurIndex.PrimaryKey Then

                                ' Data(26) is a regular expression that the index name must match.
                                ' An empty pattern matches every name.
                                If Regex.IsMatch(oCurIndex.Name, Data(26)) Then

                                    If Data(32) = langCluster Or Data(30) = langClusterAlways Then

                                        If Data(30) = langClusterAlways Then
                                            ' In always-cluster mode only a marker comment is
                                            ' written instead of a DROP INDEX.
                                            mJoinIndexes = mJoinIndexes & "-- index " & oCurIndex.Name & vbNewLine
                                        Else
                                            mJoinIndexes = mJoinIndexes & "DROP INDEX IF EXISTS [" & oCurIndex.Name & "] ON [" & mTable & "]" & vbNewLine & "-- dropped index " & oCurIndex.Name & vbNewLine
                                        End If

                                    End If

                                    ' Each statement is preceded by a blank line. Statements are
                                    ' separated only by line breaks.
                                    mJoinIndexes = mJoinIndexes & vbNewLine & "CREATE"

                                    If oCurIndex.Unique Then
                                        mJoinIndexes = mJoinIndexes & " UNIQUE"
                                    End If
                                    If oCurIndex.isClustered Then
                                        mJoinIndexes = mJoinIndexes & " CLUSTERED"
                                    Else
                                        mJoinIndexes = mJoinIndexes & " NONCLUSTERED"
                                    End If
                                    mJoinIndexes = mJoinIndexes & " INDEX [" & oCurIndex.Name & "] ON [" & mTable & "] ("
                                    ' Splitting the colon-terminated list leaves a trailing empty
                                    ' item, which the check below skips.
                                    Dim columns() As String = oCurIndex.Columns.Split(":"c)
                                    For Each Column In columns
                                        If Column <> "" Then
                                            mJoinIndexes = mJoinIndexes & "[" & Column & "], "
                                        End If
                                    Next
                                    ' Removes the final "], " and closes the list. For example,
                                    ' "([Id], [Code], " becomes "([Id], [Code])".
                                    mJoinIndexes = mJoinIndexes.Substring(0, mJoinIndexes.Length - 3) & "])"

                                    If oCurIndex.isPadded Then
                                        mJoinIndexes = mJoinIndexes & " WITH (PAD_INDEX = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & " WITH (PAD_INDEX = OFF"
                                    End If

                                    If oCurIndex.IgnoreDupKey Then
                                        mJoinIndexes = mJoinIndexes & ", IGNORE_DUP_KEY = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & ", IGNORE_DUP_KEY = OFF"
                                    End If

                                    If oCurIndex.AllowRowLocks Then
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_ROW_LOCKS  = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_ROW_LOCKS  = OFF"
                                    End If

                                    If oCurIndex.AllowPageLocks Then
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_PAGE_LOCKS  = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_PAGE_LOCKS  = OFF"
                                    End If

                                    ' FillFactor is a string, so this comparison converts it to a
                                    ' number at run time. A fill factor of 80 adds ", FILLFACTOR =
                                    ' 80", and 0 adds nothing.
                                    If oCurIndex.FillFactor > 0 Then
                                        mJoinIndexes = mJoinIndexes & ", FILLFACTOR = " & oCurIndex.FillFactor
                                    End If
                                    ' Closes the WITH list opened by the PAD_INDEX option.
                                    mJoinIndexes = mJoinIndexes & ")"

                                    LogMessage("Save index " & oCurIndex.Name, LogMessageEnum.eNormal, gAutoLog, False)

                                Else
                                    LogMessage("Ignore index " & oCurIndex.Name & ", REGEXEP not match", LogMessageEnum.eNormal, gAutoLog, False)
                                End If

                            End If

                        Next

                        ' Second pass: primary keys only, written as ALTER TABLE ... ADD
                        ' CONSTRAINT statements with the same option list as the indexes above.
                        For Each oCurIndex In cIndexes

                            If oCurIndex.PrimaryKey Then

                                If Regex.IsMatch(oCurIndex.Name, Data(26)) Then

                                    If Data(32) = langCluster Or Data(30) = langClusterAlways Then

                                        If Data(30) = langClusterAlways Then
                                            ' Always-cluster mode drops only the constraint
                                            ' itself; the other mode also drops a constraint named
                                            ' with a _Temp suffix.
                                            mJoinIndexes = mJoinIndexes & "ALTER TABLE [" & mTable & "] DROP CONSTRAINT IF EXISTS [" & oCurIndex.Name & "]" & vbNewLine
                                        Else
                                            mJoinIndexes = mJoinIndexes & "ALTER TABLE [" & mTable & "] DROP CONSTRAINT IF EXISTS [" & oCurIndex.Name & "]" & vbNewLine & "ALTER TABLE [" & mTable & "] DROP CONSTRAINT IF EXISTS [" & oCurIndex.Name & "_Temp]" & vbNewLine
                                        End If

                                    End If

                                    mJoinIndexes = mJoinIndexes & vbNewLine & "ALTER TABLE [" & mTable & "] ADD CONSTRAINT [" & oCurIndex.Name & "] PRIMARY KEY"

                                    If oCurIndex.isClustered Then
                                        mJoinIndexes = mJoinIndexes & " CLUSTERED"
                                    Else
                                        mJoinIndexes = mJoinIndexes & " NONCLUSTERED"
                                    End If

                                    Dim columns() As String = oCurIndex.Columns.Split(":"c)
                                    mJoinIndexes = mJoinIndexes & " ("
                                    For Each Column In columns
                                        If Column <> "" Then
                                            mJoinIndexes = mJoinIndexes & "[" & Column & "], "
                                        End If
                                    Next

                                    ' Same trim as for the indexes: the last "], " is replaced
                                    ' with "])".
                                    mJoinIndexes = mJoinIndexes.Substring(0, mJoinIndexes.Length - 3) & "])"

                                    If oCurIndex.isPadded Then
                                        mJoinIndexes = mJoinIndexes & " WITH (PAD_INDEX = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & " WITH (PAD_INDEX = OFF"
                                    End If

                                    If oCurIndex.IgnoreDupKey Then
                                        mJoinIndexes = mJoinIndexes & ", IGNORE_DUP_KEY = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & ", IGNORE_DUP_KEY = OFF"
                                    End If

                                    If oCurIndex.AllowRowLocks Then
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_ROW_LOCKS  = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_ROW_LOCKS  = OFF"
                                    End If

                                    If oCurIndex.AllowPageLocks Then
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_PAGE_LOCKS  = ON"
                                    Else
                                        mJoinIndexes = mJoinIndexes & ", ALLOW_PAGE_LOCKS  = OFF"
                                    End If

                                    If oCurIndex.FillFactor > 0 Then
                                        mJoinIndexes = mJoinIndexes & ", FILLFACTOR = " & oCurIndex.FillFactor
                                    End If

                                    mJoinIndexes = mJoinIndexes & ")"

                                    LogMessage("Save index PK " & oCurIndex.Name, LogMessageEnum.eNormal, gAutoLog, False)

                                Else
                                    LogMessage("Ignore index PK " & oCurIndex.Name & ", REGEXEP not match", LogMessageEnum.eNormal, gAutoLog, False)
                                End If

                            End If

                        Next

                        ' Releases the descriptors; the next call to RunExportTable creates a new
                        ' Collection.
                        cIndexes = Nothing
                        ' The index script is stored under the name given in DataOrg(25).
                        Save2Variable(DataOrg(25), mJoinIndexes)
                        LogMessage("End indexes collected into " & DataOrg(25), LogMessageEnum.eNormal, gAutoLog, False)
                    End If

                    lDatabase.Connection.Close()
                    lDatabase = Nothing

                Else
                    LogMessage("Data access error. " & lDatabase.ErrorMessage, LogMessageEnum.eError, True, False)
                End If

            End If

        Catch ex As Exception

            ' Any exception in either phase ends the run here, and the remaining steps are
            ' skipped.
            LogMessage("Command " & gCommandName & " error. " & ex.Message, LogMessageEnum.eError, True, False)

        End Try

    End Sub

    ''' <summary>
    ''' Uses the Collection's key lookup, which throws when the key is absent; the Catch turns that
    ''' into False.
    ''' </summary>
    Private Function indexExists(ByVal IndexName As String) As Boolean
        Try
            Dim index As String
            index = cIndexes.Item(IndexName).Name
            indexExists = True
        Catch ex As Exception
            indexExists = False
        End Try
    End Function

    ''' <summary>
    ''' Expects lDatabase to have a reader already open from a Query call. Each row becomes one
    ''' line: the field values joined by the separator in Data(7) and ended by vbCr, written to the
    ''' file named in Data(8).
    ''' </summary>
    Private Function ExportRecordset(ByVal lDatabase As Object, ByVal Data() As String) As Boolean

        Try
            Dim mString As String = ""
            Dim tString As String = ""
            Dim mLineNumber As Integer = 0

            ' Every write below appends, so without append mode the old file must be removed
            ' first.
            If Data(9) <> langAppend Then
                If System.IO.File.Exists(Data(8)) Then
                    System.IO.File.Delete(Data(8))              ' clean out
                End If
            End If

            While lDatabase.Read.Read

                tString = ""

                ' ToString turns DBNull into an empty field, so null columns leave adjacent
                ' separators.
                For intFor As Integer = 0 To lDatabase.Read.FieldCount - 1
                    tString = tString & lDatabase.Read.Item(intFor).ToString & Data(7)
                Next

                ' Removes the separator added after the last field. For example, with ";" the
                ' fields "a" and "b" give "a;b;", which becomes "a;b".
                mString = mString & Left(tString, tString.Length - Data(7).Length) & vbCr
                ' Counts all rows written so far and drives the flush every 1000 lines.
                mLineNumber = mLineNumber + 1

                ' Save to file large string each 1000 line

                If mLineNumber Mod 1000 = 0 Then
                    ' Opens in append mode with the system's default ANSI encoding, writes the
                    ' buffered 1000 lines and closes the file again.
                    Using sw As New IO.StreamWriter(Data(8), True, System.Text.Encoding.Default)
                        sw.Write(mString)
                    End Using
                    LogMessage("Processed " & mLineNumber.ToString & " lines", LogMessageEnum.eNormal, gAutoLog, False)
                    ' Clears the buffer so that each flush writes only the new lines.
                    mString = ""
                End If

            End While

            ' Save reimainder

            If mString <> "" Then
                ' Writes the rows left after the last full block of 1000; with zero rows no file
                ' is created.
                Using sw As New IO.StreamWriter(Data(8), True, System.Text.Encoding.Default)
                    sw.Write(mString)
                End Using
                LogMessage("Processed " & mLineNumber.ToString & " lines", LogMessageEnum.eNormal, gAutoLog, False)
            End If

            ' True is returned only when the loop and every write finish without an exception.
            ExportRecordset = True

        Catch ex As Exception

            LogMessage("Export error. " & ex.Message, LogMessageEnum.eError, True, False)
            ExportRecordset = False

        End Try

    End Function

    ''' <summary>
    ''' Runs the bcp utility for a table or view and returns True only when its exit code is zero.
    ''' </summary>
    Private Function BCPexport(ByVal Data() As String) As Boolean

        ' The timeout applies only in halt mode. With output redirected, the wait below has no
        ' time limit.
        Try
            Dim Timeout As Integer = 30
            ' A missing or non-numeric Data(5) keeps the 30-second default.
            If (Data(5) <> "") And IsNumeric(Data(5)) Then
                Timeout = CType(Data(5), Integer)
            End If

            LogMessage("Export data from " & Data(1), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage("Source table is " & Data(6), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage("Timeout is " & Timeout.ToString & " seconds", LogMessageEnum.eNormal, gAutoLog, False)

            ' Assigning the WithEvents field attaches the stdout and stderr handlers to this
            ' process.
            myProcess = New Process

            myProcess.StartInfo.FileName = "bcp"

            If Data(14) = "1" Then
                LogMessage("Exporting form view " & Replace(Data(15), "]", "].["), LogMessageEnum.eNormal, gAutoLog, False)
                myProcess.StartInfo.Arguments = " " & Data(15).Replace("]", "].[") & " out " & Data(8) & " -T -S" & Data(1)
            Else
                myProcess.StartInfo.Arguments = Data(6) & " out " & Data(8) & " -T -S" & Data(1)
            End If

            If Data(12) = langOptimized Then
                LogMessage("Use BULKLOAD=ON optimized dataset ", LogMessageEnum.eNormal, gAutoLog, False)
                ' -b10000 sets a batch size of 10000 rows. No -U or -P is added on this path, so
                ' only the -T option above supplies the login.
                myProcess.StartInfo.Arguments = myProcess.StartInfo.Arguments & " -b10000"
            Else
                ' The SQL login and password are appended only on this path.
                myProcess.StartInfo.Arguments = myProcess.StartInfo.Arguments & " -U" & Data(2) & " -P" & Data(3)   ' login pwd
            End If

            If Data(11) = langNative Then
                LogMessage("Use native mode", LogMessageEnum.eNormal, gAutoLog, False)
                ' -N is native export for non-character data with Unicode for character data. The
                ' -c branch instead writes character data with Data(7) as the field terminator.
                myProcess.StartInfo.Arguments = myProcess.StartInfo.Arguments & " -N"
            Else
                myProcess.StartInfo.Arguments = myProcess.StartInfo.Arguments & " -c -t" & Data(7) & " "
            End If

            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            ' Redirecting standard streams requires UseShellExecute to be False.
            myProcess.StartInfo.UseShellExecute = False
            ' relative to shellexecute false
            If Data(13) <> langBCPhalt Then
                ' Redirected output is delivered line by line to the DataReceived handlers once
                ' asynchronous reading starts.
                myProcess.StartInfo.RedirectStandardError = True
                myProcess.StartInfo.RedirectStandardOutput = True
                myProcess.EnableRaisingEvents = True
            Else
                myProcess.StartInfo.RedirectStandardError = False
                myProcess.StartInfo.RedirectStandardOutput = False
            End If

            myProcess.StartInfo.RedirectStandardInput = False

            myProcess.Start()

            If Data(13) <> langBCPhalt Then
                ' The asynchronous reads must start after Start, and only when the streams are
                ' redirected.
                myProcess.BeginOutputReadLine()
                myProcess.BeginErrorReadLine()
            End If
            LogMessage("Process BCP id " & myProcess.Id.ToString & " ready", LogMessageEnum.eNormal, gAutoLog, False)

            ' The password is masked in the logged command line by replacing " -P" followed by the
            ' password.
            LogMessage("Process argument " & myProcess.StartInfo.Arguments.Replace(" -P" & Data(3), " -P*****"), LogMessageEnum.eNormal, gAutoLog, False)

            If Data(13) <> langBCPhalt Then
                ' Blocks until bcp exits, then stops the asynchronous reads.
                myProcess.WaitForExit()
                myProcess.CancelOutputRead()
                myProcess.CancelErrorRead()
            Else
                ' Halt mode polls every 100 ms and calls DoEvents to keep the UI responsive. The
                ' loop ends when bcp exits or when intTimer, raised once per second by lTimer,
                ' reaches Timeout; with 30 that is about 30 seconds.
                intTimer = 0
                lTimer = New Timers.Timer(1000)
                lTimer.Start()

                While ((myProcess.HasExited = False) And (intTimer < Timeout))
                    Threading.Thread.Sleep(100)
                    Windows.Forms.Application.DoEvents()
                End While
                lTimer.Stop()
            End If

            ' Reached with a running process only when the halt-mode wait ran out.
            If myProcess.HasExited = False Then
                myProcess.Kill()
                LogMessage("Forced close BCP because timeouted", LogMessageEnum.eError, True, False)
            End If

            ' Any exit code but zero counts as failure, also the negative one of a killed bcp.
            If myProcess.ExitCode <> 0 Then

                ' Failures are logged at error level, and success below at normal level.
                LogMessage("BCP Exit Code " & myProcess.ExitCode.ToString, LogMessageEnum.eError, True, False)
                BCPexport = False

            Else
                LogMessage("BCP Exit Code " & myProcess.ExitCode.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                BCPexport = True
            End If


        Catch ex As Exception

            LogMessage("BCP error. " & ex.Message, LogMessageEnum.eError, True, False)
            BCPexport = False

        Finally

            ' Runs on success and on failure, releasing the process handle.
            myProcess.Close()

            myProcess.Dispose()

        End Try

    End Function

    ''' <summary>
    ''' Runs every 1000 ms while lTimer is started and advances the counter that the halt-mode wait
    ''' loop compares with Timeout.
    ''' </summary>
    Private Sub lTimer_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs) Handles lTimer.Elapsed
        intTimer = intTimer + 1
    End Sub
End Module
