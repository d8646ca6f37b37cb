' Wraps one OLE DB connection to an Oracle data source whose settings are written through
' write-only properties before Open builds the connection string. Query and RunStoredProcedure
' then run commands on that connection and record row counts, elapsed milliseconds and error text
' in fields that callers read back through read-only properties. Of the transaction and command
' methods, only CommitTransaction rethrows. Query keeps its last result set for ReadDataset, and
' RunStoredProcedure copies output parameters into user variables through SetUserVar. Query
' attaches the stored transaction to its commands, while RunStoredProcedure attaches it only while
' the transaction flag is set.
#If 1 Then
Imports System.Text.RegularExpressions
<Runtime.InteropServices.ComVisible(False)> Class DatabaseORACLEoledb
    ''' <summary>
    ''' Declared WithEvents so that dbCon_InfoMessage handles messages from each new connection that
    ''' Open assigns here.
    ''' </summary>
    Private WithEvents dbCon As OleDb.OleDbConnection
    ''' <summary>
    ''' Assigned by BeginTransaction and never reset to Nothing here; Query attaches whatever it
    ''' holds, including Nothing before any transaction has begun.
    ''' </summary>
    Private dbTrans As OleDb.OleDbTransaction
    Private dbAdapter As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Replaced by each select-style Query and handed out as is by ReadDataset.
    ''' </summary>
    Private dbDataset As DataSet
    ''' <summary>
    ''' In seconds, written into the connection string by Open.
    ''' </summary>
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' In seconds, copied to CommandTimeout on each Query command.
    ''' </summary>
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    ''' <summary>
    ''' Overwritten on each failure and never cleared on success, so it may describe an earlier
    ''' call.
    ''' </summary>
    Private lErrorMessage As String
    ''' <summary>
    ''' After a fill, this is the row count of the first table; otherwise it is the ExecuteNonQuery
    ''' count. Negative values are clamped to 0.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lTrusted As Boolean
    ''' <summary>
    ''' Milliseconds for the last Open, Query or RunStoredProcedure, reset to 0 at the start so a
    ''' failed call reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean

    ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal Value As Boolean)
            lTrusted = Value
        End Set
    End Property

    ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables() As DataTable
        Get
            ' OLE DB table restrictions are catalog, schema, table name and table type, so only
            ' the type is filtered and "TABLE" leaves out views.
            Return dbCon.GetSchema(System.Data.OleDb.OleDbMetaDataCollectionNames.Tables,
                                   New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Columns)
            Else
                ' Column restrictions are catalog, schema, table and column, so only the table
                ' name is fixed; an empty name returns columns of all tables.
                Return dbCon.GetSchema(OleDb.OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    Public Sub BeginTransaction()
        Try
            ' Fails if the connection was never opened; the failure is reported through
            ' ErrorMessage and a cleared flag instead of an exception.
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        Finally
            ' The flag is cleared even if the commit throws. The cause is then left in ErrorMessage
            ' and rethrown.
            lTransaction = False
        End Try
    End Sub

    Public Sub RollbackTransaction()
        Try
            ' A failed rollback is recorded but not rethrown, and the flag is cleared either way.
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Function Open() As Boolean
        Try
            Dim startTime As Date
            Dim dbConnect As String
            Dim ts As TimeSpan
            Dim endTime As Date

            lLastTimeDuration = 0

            startTime = Now

            ' With a timeout of 15 and data source X this starts "Provider=OraOLEDB.Oracle;Connect
            ' Timeout=15;Data Source=X;", followed by either SSPI or the user ID and password.
            dbConnect = "Provider=OraOLEDB.Oracle;Connect Timeout=" & dbConnectTimeout.ToString & ";"
            dbConnect = dbConnect & "Data Source=" & lDataSource & ";"

            If lTrusted Then
                dbConnect = dbConnect & "Integrated Security=SSPI;"
            Else
                dbConnect = dbConnect & "User ID=" & lUsername & ";Password=" & lPassword & ";"
            End If

            ' Any earlier connection is closed before being replaced, so a transaction begun on it
            ' no longer applies.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New Data.OleDb.OleDbConnection(dbConnect)
            dbCon.Open()

            endTime = Now
            ts = endTime.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(ts.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Error while opening connection. [" & ex.Message
            lOpen = False
            Return False
        End Try

        ' Reached only when no exception was thrown, so isOpen is true only after a successful
        ' open.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim startTime As Date
        Dim ts As TimeSpan

        Try
            lLastTimeDuration = 0

            startTime = Now

            ' A fresh adapter is created per call; only one of its commands is set.
            dbAdapter = New System.Data.OleDb.OleDbDataAdapter()

            ' The match ignores case and looks anywhere in the text. An update touching a column
            ' named with "sp_" also goes to Fill.
            If Regex.IsMatch(sqlQuery, "(select|exec|sp_executesql|sp_)", RegexOptions.IgnoreCase) Then
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                ' When no transaction has begun, dbTrans is Nothing and the command runs outside a
                ' transaction.
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet()
                ' Fill adds one table per result set returned; the connection is already open, so
                ' it stays open afterwards.
                dbAdapter.Fill(dbDataset)

                ' With no result set, AffectedRecords keeps the value from the previous call.
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True
                ' The UpdateCommand slot only holds the command, which is run directly below
                ' rather than through the adapter.
                dbAdapter.UpdateCommand = New OleDb.OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If

            ' ExecuteNonQuery returns -1 for statements that change no rows, such as DDL, and this
            ' reports them as 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            ts = Now.Subtract(startTime)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Error while executing query. [" & ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Always fails and sets ErrorMessage, so callers get False without any output.
    ''' </summary>
    Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Output to XML file is not supported from Oledb interface yet."
        Return False
    End Function

    Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel and matched by index; colName sets the loop length, so each other
    ''' array must be at least that long.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String,
                                   ByVal colName() As String, ByVal colType() As String,
                                   ByVal colSize() As String, ByVal colValue() As String,
                                   ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Try
            Dim dbCommand As Data.OleDb.OleDbCommand
            Dim startTime2 As Date
            Dim ctr As Integer
            Dim lType As String
            Dim lSP As Data.OleDb.OleDbType

            Dim startTime As Date
            Dim ts As TimeSpan

            lLastTimeDuration = 0
            startTime = Now
            dbCommand = New OleDb.OleDbCommand(colSPname, dbCon)
            dbCommand.CommandType = CommandType.StoredProcedure
            If lTransaction Then dbCommand.Transaction = dbTrans
            For ctr = 0 To colName.Length - 1
                lType = colType(ctr)
                ' Only int64, int32 and string are mapped by hand; names such as double, date,
                ' decimal or char resolve through Enum.Parse to the like-named OleDbType.
                Select Case LCase(lType)
                    Case "int64" : lSP = System.Data.OleDb.OleDbType.BigInt
                    Case "int32" : lSP = System.Data.OleDb.OleDbType.Integer
                    Case "string" : lSP = System.Data.OleDb.OleDbType.VarChar
                    Case Else
                        ' Enum.Parse needs an OleDbType member name, in any case. An unknown name
                        ' throws before anything runs on the server.
                        lSP = DirectCast([Enum].Parse(GetType(System.Data.OleDb.OleDbType), colType(ctr), True), System.Data.OleDb.OleDbType)
                End Select

                ' Convert.ToInt32 throws on a non-numeric size, which aborts the call before
                ' execution.
                dbCommand.Parameters.Add(colName(ctr), lSP, Convert.ToInt32(colSize(ctr)))

                ' This parse is case-sensitive, so the direction must be spelled exactly, for
                ' example "Input", "Output" or "InputOutput".
                dbCommand.Parameters(colName(ctr)).Direction = DirectCast([Enum].Parse(GetType(System.Data.ParameterDirection), colDirection(ctr)), System.Data.ParameterDirection)
                If colDirection(ctr) = "Input" OrElse colDirection(ctr) = "InputOutput" Then
                    LogMessage("Input parameter [" & colName(ctr) & "] set to [" & colValue(ctr), LogMessageEnum.eNormal, gAutoLog)
                Else
                    ' Only parameters whose direction is exactly "Input" or "InputOutput" get a
                    ' value and a log line. Output and other directions are added without a value.
                    Continue For
                End If

                ' CDbl, CDec and Convert.ToDateTime use the current culture, so "1,5" can parse
                ' differently on other machines. An input parameter whose type is not one of these
                ' seven names gets no value.
                Select Case LCase(colType(ctr))
                    Case "double" : dbCommand.Parameters(colName(ctr)).Value = CDbl(colValue(ctr))
                    Case "int64" : dbCommand.Parameters(colName(ctr)).Value = Convert.ToInt64(colValue(ctr))
                    Case "int32" : dbCommand.Parameters(colName(ctr)).Value = Convert.ToInt32(colValue(ctr))
                    Case "string" : dbCommand.Parameters(colName(ctr)).Value = colValue(ctr)
                    Case "date" : dbCommand.Parameters(colName(ctr)).Value = Convert.ToDateTime(colValue(ctr))
                    Case "decimal" : dbCommand.Parameters(colName(ctr)).Value = CDec(colValue(ctr))
                    Case "char" : dbCommand.Parameters(colName(ctr)).Value = colValue(ctr)
                End Select
            Next

            lIsNonquery = True
            ' The elapsed time is taken after execution and before output parameters are logged
            ' and copied, so it covers only the server call.
            lAffectedRecords = dbCommand.ExecuteNonQuery()
            startTime2 = Now

            ts = startTime2.Subtract(startTime)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
            ' ==== Return output
            For ctr = 0 To colDirection.Length - 1
                If colDirection(ctr) = "Output" OrElse colDirection(ctr) = "InputOutput" Then
                    ' The "@" appears only in the log text; the parameter is looked up by its
                    ' plain name.
                    LogMessage("Output parameter [@" & colName(ctr) &
                               "] set to [" & dbCommand.Parameters(colName(ctr)).Value.ToString,
                               LogMessageEnum.eNormal, gAutoLog)
                    ' Convert.ToString turns a DBNull output into an empty string before it is
                    ' stored in the named user variable.
                    SetUserVar(colVariable(ctr), Convert.ToString(dbCommand.Parameters(colName(ctr)).Value))
                End If
            Next
        Catch ex As Exception
            ' Conversion, enum parsing and execution failures all end here. Output variables
            ' already copied before the failure keep their new values.
            lErrorMessage = "Error while executing stored procedure. [" & ex.Message
            Return False
        End Try
        Return True
    End Function


    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) _
        Handles dbCon.InfoMessage
        ' Provider info messages are logged only while the global flag is set; otherwise they are
        ' dropped.
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
#End If
